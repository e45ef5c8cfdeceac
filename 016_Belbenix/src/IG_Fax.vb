Imports System.Configuration
Imports System.Threading
Imports System.Data.SqlClient

''' <summary>
''' Component that reads the fax service credentials from the Settings table and maps fax error
''' and status codes to display text.
''' </summary>
Public Class IG_Fax
  Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

  ''' <summary>
  ''' Adding itself to the container means the container disposes this component along with its
  ''' other members.
  ''' </summary>
  Public Sub New(ByVal Container As System.ComponentModel.IContainer)
    MyClass.New()

    '
    'Required for Windows.Forms Class Composition Designer support
    '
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
    ' Child components are released only on an explicit Dispose; the finalizer path (disposing
    ' False) leaves them alone.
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
  ''' The connection string is taken from the application instance once, when the component is
  ''' built, so later changes to it are not seen.
  ''' </summary>
  Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
  Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

  'NOTE: The following procedure is required by the Component Designer
  'It can be modified using the Component Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    Dim appSettingsReader As New System.Configuration.AppSettingsReader()

    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
    Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
    '
    'SqlConnection1
    '

    Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    '
    'SqlCommand1
    '
    Me.SqlCommand1.Connection = Me.SqlConnection1
  End Sub
#End Region

  ''' <summary>
  ''' Both values stay "" until GetFaxSettings reads a row, and keep their last values if a later
  ''' read fails.
  ''' </summary>
  Private mstr_FaxUsername As String = ""
  Private mstr_FaxPassword As String = ""


  ''' <summary>
  ''' Loads Fax_Username and Fax_Password from Settings. On failure it shows a message box and
  ''' does not rethrow, so callers cannot tell a failed read from an empty Settings table.
  ''' </summary>
  Public Sub GetFaxSettings()
    Try
      SqlCommand1.CommandText = "Select Fax_Username, Fax_Password from Settings"
      SqlConnection1.Open()
      Dim reader As SqlDataReader
      reader = SqlCommand1.ExecuteReader()
      ' Each row overwrites the previous one, so with several Settings rows the last row read
      ' wins. With no rows the fields are left unchanged.
      While reader.Read()
        ' A NULL column gives DBNull, whose ToString is "", so a NULL credential becomes an
        ' empty string.
        mstr_FaxUsername = reader.Item("Fax_Username").ToString()
        mstr_FaxPassword = reader.Item("Fax_Password").ToString()
      End While
      reader.Close()
      SqlConnection1.Close()

    Catch ex As Exception
      MessageBox.Show("Error in IG_Fax Settings Class Call" & vbCrLf & _
                        ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      ' Closes the connection when an exception was thrown after Open but before the Close in
      ' the Try block.
      If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
    End Try
  End Sub
  ''' <summary>
  ''' Sends the file to the fax number through the InterFax service (SendfaxEx: the file's bytes, its
  ''' extension as file type and its size). On success, and when asked, a contact of the given type is
  ''' recorded for the profile. Returns the text shown to the user: the transaction ID, or the error's
  ''' description when the service answers with a negative code.
  ''' </summary>
  Public Function SendFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileName As String, _
                          ByVal CreateContact As Boolean, ByVal ContactType As String, ByVal ProfileID As Integer, _
                          ByVal FileSize As String, ByVal Subject As String) As String
    Dim FileData() As Byte = System.IO.File.ReadAllBytes(FileName)
    Dim FileType As String = System.IO.Path.GetExtension(FileName).TrimStart("."c).ToUpper

    Dim lng_Result As Long = WC_WindowsFormApplication.ApplicationInstance.Interfax.SendfaxEx(Username, Password, FaxNumber, FileData, FileType, FileSize, DateTime.Now, False, "", Subject, "")
    If lng_Result < 0 Then
      Return "The fax was not sent: " & GetFaxErrorCodeDescription(lng_Result)
    End If

    If CreateContact = True And ProfileID > 0 Then
      Dim lobj_Contact As New IG_Contact
      lobj_Contact.ContactDate = DateTime.Now.ToShortDateString
      lobj_Contact.ContactDescription = "Fax sent to " & FaxNumber & ": " & System.IO.Path.GetFileName(FileName)
      lobj_Contact.Contactee = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
      lobj_Contact.ContactType = ContactType
      lobj_Contact.ProfileID = ProfileID
      lobj_Contact.Subject = Subject
      lobj_Contact.InsertContact(Nothing, Nothing)
    End If

    Return "The fax was sent. Transaction ID: " & lng_Result.ToString
  End Function

  Public ReadOnly Property GetFaxPassword() As String
    Get
      Return (mstr_FaxPassword)
    End Get
  End Property
  Public ReadOnly Property GetFaxUsername() As String
    Get
      Return (mstr_FaxUsername)
    End Get
  End Property

  ''' <summary>
  ''' Each Case matches one exact code, so the order of the branches does not matter. Any code not
  ''' listed returns the fixed unknown text.
  ''' </summary>
  Private Function GetFaxErrorCodeDescription(ByVal lngErrorCode As Long) As String

    '        -3007       No permission for this action (In inbound method GetList, LType is set to AccountAllMessages or AccountNewMessages, when the username is
    '                     not a Primary user)
    '        -1030       Invalid Verb or VerbData
    '        -3001       Invalid MessageID
    '        -3002       'From" parameter is larger than image size
    '        -150        Internal System Error
    '        -123        No valid documents attached
    '        -1009       Image not available (may happen if thedelete fax after completion" feature is active)
    '        -114        Postpone date too late (can be no later than 30 days from now)
    '        -112        No valid recipients added or missing fax number
    Dim ErrorDescription As String = ""
    Select Case lngErrorCode
      Case -3007
        ErrorDescription = "No permission for this action (In inbound method GetList, LType is set to AccountAllMessages or AccountNewMessages, when the username is not a Primary user)"
      Case -3006
        ErrorDescription = "Max item is smaller than 1"
      Case -3005
        ErrorDescription = "Chunk size is smaller than 1"
      Case -3004
        ErrorDescription = "TIFF file is empty"
      Case -3003
        ErrorDescription = "Image doesn't exist"
      Case -1030
        ErrorDescription = "Invalid Verb or VerbData"
      Case -3001
        ErrorDescription = "Invalid MessageID"
      Case -3002
        ErrorDescription = "'From' parameter is larger than image size"
      Case -1008
        ErrorDescription = "Total sizes does not match filesdata length"
      Case -1007
        ErrorDescription = "Size value is not numeric or not greater than 0"
      Case -1005
        ErrorDescription = "Transaction does not exist"
      Case -1004
        ErrorDescription = "Missing file type"
      Case -1003
        ErrorDescription = "Authentication error"
      Case -1002
        ErrorDescription = "Number of types does not match number of document sizes string"
      Case -312
        ErrorDescription = "Email(s) already resent"
      Case -311
        ErrorDescription = "Transaction does not belong to requested user"
      Case -310
        ErrorDescription = "User is not authorized to operate actions on RequestedUserID"
      Case -150
        ErrorDescription = "Internal System Error"
      Case -123
        ErrorDescription = "No valid documents attached"
      Case -1009
        ErrorDescription = "Image not available (may happen if the 'delete fax after completion' feature is active)"
      Case -114
        ErrorDescription = "Postpone date too late (can be no later than 30 days from now)"
      Case -112
        ErrorDescription = "No valid recipients added or missing fax number"
      Case Else
        ErrorDescription = "Unknown Ërror Code"
    End Select


    'Return

    Return ErrorDescription

  End Function

  ''' <summary>
  ''' Negative codes are in-progress states, 0 is success and positive codes are failure reasons.
  ''' </summary>
  Public Function GetFaxStatusDescription(ByVal iStatusNum As Integer) As String

    '        -3           Sending
    '        -2           Ready
    '        -1           Preprocessing
    '         0            OK
    '        3220         The receiving fax machine is not compatible
    '        3221       (Sent, ignore)
    '        3222       (Received, ignore)
    '        3223       Transmission error
    '        3224      Transmission error (after page break)
    '        3230       Transmission error
    '         3231         The receiving fax machine is not compatible
    '          3232       (Fax Deleted, ignore)
    '         3233        The receiving fax machine is not compatible
    '          3264        The receiving fax machine is not compatible
    '           3268     Transmission error (after page break)
    '            3912     Phone number not operational
    '            3921     Phone number not operational
    '            3933     Busy
    '""3935       ""No answer (might be out of paper)
    '""3936 	Human voice answer
    '""3937 	Human voice answer
    '""3938 	Phone number not operational
    '""6001 	Unassigned(Number)
    '""6017 	Busy
    '""6027 	Phone number not operational
    '""8021 	No answer (might be out of paper)
    '""204000 	Rendering error
    '""204001 	Rendering error (shows after 4 retries)
    '"205000 	Quota exceeded (Out of money)
    Dim StatusDescription As String = ""
    ' The codes marked "ignore" in the list above (3221, 3222, 3232) have no Case, so they
    ' return "Unknown Status Code".
    Select Case iStatusNum
      Case -3
        StatusDescription = "Sending"
      Case -2
        StatusDescription = "Ready"
      Case -1
        StatusDescription = "Pre-processing"
      Case 0
        StatusDescription = "OK"
      Case 3220
        StatusDescription = "The receiving fax machine is not compatible"
      Case 3223
        StatusDescription = "Transmission error"
      Case 3224
        StatusDescription = "Transmission error (after page break)"
      Case 3230
        StatusDescription = "Transmission error"
      Case 3231
        StatusDescription = "The receiving fax machine is not compatible"
      Case 3233
        StatusDescription = "The receiving fax machine is not compatible"
      Case 3264
        StatusDescription = "The receiving fax machine is not compatible"
      Case 3268
        StatusDescription = "Transmission error (after page break)"
      Case 3912
        StatusDescription = "Phone number not operational"
      Case 3921
        StatusDescription = "Phone number not operational"
      Case 3933
        StatusDescription = "Busy"
      Case 3935
        StatusDescription = "No answer (might be out of paper)"
      Case 3936
        StatusDescription = "Human voice answer"
      Case 3937
        StatusDescription = "Human voice answer"
      Case 3938
        StatusDescription = "Phone number not operational"
      Case 6001
        StatusDescription = "Unassigned(Number)"
      Case 6017
        StatusDescription = "Busy"
      Case 6027
        StatusDescription = "Phone number not operational"
      Case 8021
        StatusDescription = "No answer (might be out of paper)"
      Case 204000
        StatusDescription = "Rendering error"
      Case 204001
        StatusDescription = "Rendering error "
      Case 205000
        StatusDescription = "Quota exceeded (Out of money)"

      Case Else
        StatusDescription = "Unknown Status Code"

    End Select


    'Return

    Return StatusDescription


  End Function
End Class
