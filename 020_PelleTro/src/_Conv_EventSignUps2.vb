' Converts exhibitor sign-ups for three fixed show codes from a source table into destination
' EventSignUps rows. It follows the same setup order as its siblings: connection strings,
' InitializeConversion, SetStatusMessage, then RunConversion. For each source row, SetIDFields
' first sets the shared event and price ID fields from the show code. The attendee's contact
' details then come from the destination profile table, and a typed row is added. The accumulated
' table is passed to the gateway in one call, with progress messages posted for every row along
' the way.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BraraLin
Imports Excel

Public Class _Conv_EventSignUps2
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
  Private mobj_SourceTable_EventSignUps As DataTable = New DataTable
  Private mobj_DestTable_EventSignUps As dsEventSignUps.EventSignUpsDataTable = New dsEventSignUps.EventSignUpsDataTable
  Private mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable = New dsEventPrice.EventPriceDataTable
  Private mobj_SourceTable_Profile As DataTable = New DataTable

  ''' <summary>
  ''' Shared state written by SetIDFields and read while building each sign-up row, so SetIDFields
  ''' must run before the row is built.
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

      ' Only these three show IDs are selected, and each of them has a case in SetIDFields, so
      ' every row gets fresh IDs.
      mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from texhibit where tex_showid in ('06HRCON','07HRCON','08HRCON') order by tex_showid"
      mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventSignUps)

      For Each objRow As DataRow In mobj_SourceTable_EventSignUps.Rows

        ' Sets mintEventID and mintEventPriceID for this row. An unmatched code would leave the
        ' previous row's values in place.
        SetIDFields(objRow.Item("tex_showid").ToString.Trim.ToUpper)
        ' Posts one progress line per source row, and mobj_Message must already have been set by
        ' SetStatusMessage.
        mobj_Message.AddMessage("showid:  " & mobj_ConversionGateway.IFNull(objRow.Item("tex_showid"), 0).ToString.Trim & _
                                " masid:  " & mobj_ConversionGateway.IFNull(objRow.Item("tex_masid"), "").ToString.Trim, StatusMessage.MessageType.Message)

        ' The masid becomes the profile ID through IFNull with a fallback of 0, then CInt. A
        ' non-numeric masid makes CInt throw, which aborts the run.
        Dim intProfileID As Integer = CInt(mobj_ConversionGateway.IFNull(objRow.Item("tex_masid"), 0).ToString.Trim)
        Dim strSourceOrgName As String = ""
        Dim strSourceAddress1 As String = ""
        Dim strSourceAddress2 As String = ""
        Dim strSourceCity As String = ""
        Dim strSourceState As String = ""
        Dim strSourceZip As String = ""
        Dim strSourcePhone As String = ""
        Dim strSourceEmail As String = ""


        ' Looks the profile up in the destination database, with the integer ID concatenated into
        ' the query.
        mobj_DestDataAdapter.SelectCommand.CommandText = "select * from profile where profileid = " & intProfileID
        ' Fill appends rows, so clearing the shared table keeps the previous attendee's profile
        ' from leaking into this one.
        mobj_SourceTable_Profile.Clear()
        mobj_DestDataAdapter.Fill(mobj_SourceTable_Profile)

        ' If several profile rows come back, the last one's values win; if none do, every contact
        ' field stays empty.
        For Each objProfileRow As DataRow In mobj_SourceTable_Profile.Rows

          mobj_Message.AddMessage("masid:  " & mobj_ConversionGateway.IFNull(objRow.Item("tex_masid"), "").ToString.Trim & _
                                  " profileid:  " & mobj_ConversionGateway.IFNull(objProfileRow.Item("profileid"), 0).ToString.Trim, StatusMessage.MessageType.Message)

          strSourceOrgName = objProfileRow.Item("reportname").ToString.Trim
          strSourceAddress1 = objProfileRow.Item("address1").ToString.Trim
          strSourceAddress2 = objProfileRow.Item("address2").ToString.Trim
          strSourceCity = objProfileRow.Item("city").ToString.Trim
          strSourceState = objProfileRow.Item("state").ToString.Trim
          strSourceZip = objProfileRow.Item("zip").ToString.Trim
          ' The phone value comes from the profile's workphone column, and the organisation name
          ' comes from reportname.
          strSourcePhone = objProfileRow.Item("workphone").ToString.Trim
          strSourceEmail = objProfileRow.Item("email").ToString.Trim

        Next

        Dim drNew As dsEventSignUps.EventSignUpsRow
        drNew = mobj_DestTable_EventSignUps.NewEventSignUpsRow
        drNew.ProfileID = intProfileID
        drNew.EventID = mintEventID
        drNew.EventPriceID = mintEventPriceID
        drNew.OrgInd = True
        ' The amount comes from tex_botpd, routed through IFNull with a fallback of 0.
        drNew.Amount = mobj_ConversionGateway.IFNull(objRow.Item("tex_botpd"), 0)
        drNew.OrgName = strSourceOrgName
        drNew.Address1 = strSourceAddress1
        drNew.Address2 = strSourceAddress2
        drNew.City = strSourceCity
        drNew.State = strSourceState
        drNew.Zip = strSourceZip
        drNew.Phone = strSourcePhone
        drNew.Email = strSourceEmail
        drNew.ReminderType = ""
        drNew.DateChanged = Date.Now
        drNew.DateCreated = Date.Now
        ' Every converted row carries this same fixed RefNo literal.
        drNew.RefNo = "TASS"
        mobj_DestTable_EventSignUps.Rows.Add(drNew)

      Next

      ' The gateway is called only when at least one source row was read.
      If mobj_DestTable_EventSignUps.Rows.Count > 0 Then
        mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, False, False, Nothing)
      End If

      mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    Catch ex As Exception

      Throw New Exception(ex.GetBaseException.ToString)

    End Try

  End Sub

  ''' <summary>
  ''' Assigns fixed event and price IDs for each known show code; for example, "07HRCON" sets
  ''' mintEventID to 896 and mintEventPriceID to 2718. Codes that are not listed leave both fields
  ''' as they were, and the function returns nothing.
  ''' </summary>
  Private Function SetIDFields(ByVal strShowID)

    Select Case strShowID

      Case "05HRCON"
        mintEventID = 810
        mintEventPriceID = 2711

      Case "06HRCON"
        mintEventID = 860
        mintEventPriceID = 2712

      Case "10AHR"
        mintEventID = 493
        mintEventPriceID = 2713

      Case "01HRCONF"
        mintEventID = 630
        mintEventPriceID = 2714

      Case "02HRCONF"
        mintEventID = 675
        mintEventPriceID = 2715

      Case "03HRCONF"
        mintEventID = 724
        mintEventPriceID = 2716

      Case "04HRCONF"
        mintEventID = 772
        mintEventPriceID = 2717

      Case "07HRCON"
        mintEventID = 896
        mintEventPriceID = 2718

      Case "08HRCON"
        mintEventID = 942
        mintEventPriceID = 2650

      Case "96ENVLAW"
        mintEventID = 407
        mintEventPriceID = 2719

      Case "99HC"
        mintEventID = 569
        mintEventPriceID = 2720

      Case "9AHR"
        mintEventID = 449
        mintEventPriceID = 2721

      Case "8AHR"
        mintEventID = 406
        mintEventPriceID = 2722

      Case "99Y2K"
        mintEventID = 544
        mintEventPriceID = 2723

    End Select

  End Function

End Class
