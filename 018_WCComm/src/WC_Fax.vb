Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class WC_Fax
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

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
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appReader As New System.Configuration.AppSettingsReader
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Try
            Me.SqlConnection1.ConnectionString = CStr(appReader.GetValue("SqlConnection1.ConnectionString" _
                    , GetType(System.String)))
        Catch ex As Exception

        End Try
        
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#End Region

    Private mstr_FaxUsername As String = ""
    Private mstr_FaxPassword As String = ""

    Public ReadOnly Property GetFaxPassword() As String
        Get
            Return mstr_FaxPassword
        End Get

    End Property

    Public ReadOnly Property GetFaxUsername() As String
        Get
            Return mstr_FaxUsername
        End Get

    End Property


    ''' <summary>
    ''' Reads the fax account (Fax_Username, Fax_Password) from the customer database's Settings
    ''' table. With several rows the last one wins; with none, or when the read fails (logged), the
    ''' fields keep their values and the service then refuses the account.
    ''' </summary>
    Private Sub GetFaxSettings(ByVal ConnectionString As String)
        Try
            Me.SqlConnection1.ConnectionString = ConnectionString
            Me.SqlCommand1.CommandText = "Select Fax_Username, Fax_Password from Settings"
            Me.SqlConnection1.Open()
            Dim reader As SqlDataReader = Me.SqlCommand1.ExecuteReader()
            While reader.Read()
                mstr_FaxUsername = reader.Item("Fax_Username").ToString()
                mstr_FaxPassword = reader.Item("Fax_Password").ToString()
            End While
            reader.Close()
        Catch ex As Exception
            Dim objEventLog As New WC_EventLog("WC_Communication")
            objEventLog.WriteToEventLog("Fax Settings Not Read:  " & ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Faxes one file through the InterFax web service under the customer's fax account and
    ''' returns what the service answers, as text: the transaction ID, or a negative error code.
    ''' The file type sent is the file's extension (FaxMessage.txt goes as TXT). The service address
    ''' comes from the InterFaxURL setting when it is set. A failure is logged through WC_EventLog
    ''' (which throws when sending locally) and gives "".
    ''' </summary>
    Public Function SendFax(ByVal ConnectionString As String, ByVal FaxNumber As String, ByVal FilePath As String, ByVal FileSize As String, ByVal Subject As String, ByVal SendLocally As Boolean) As String
        Dim sTransactionID As String = ""
        Try
            GetFaxSettings(ConnectionString)

            ' The setting is read before the proxy is made: under Mono, outside the first AppDomain,
            ' making a web service proxy switches the application settings to web.config ones.
            Dim sInterFaxURL As String = System.Configuration.ConfigurationSettings.AppSettings("InterFaxURL")
            Dim objInterFax As New cc.interfax.www.InterFax
            If Not sInterFaxURL Is Nothing Then
                objInterFax.Url = sInterFaxURL
            End If

            Dim FileData() As Byte = System.IO.File.ReadAllBytes(FilePath)
            Dim FileType As String = System.IO.Path.GetExtension(FilePath).TrimStart("."c).ToUpper

            sTransactionID = objInterFax.SendfaxEx(mstr_FaxUsername, mstr_FaxPassword, FaxNumber, FileData, FileType, FileSize, Date.Now, False, "", Subject, "").ToString
        Catch ex As Exception
            Dim objEventLog As New WC_EventLog("WC_Communication")
            objEventLog.WriteToEventLog("Fax To " & FaxNumber & " Not Sent:  " & ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try
        Return sTransactionID
    End Function

    Public Function GetFaxStatusDescription(ByVal iStatusNum As Integer) As String
        Dim Status As String = ""
        Select Case iStatusNum
            Case 0
                Status = "OK"
            Case 3220
                Status = "The receiving fax machine is not compatible"
            Case 3223
                Status = "Transmission error"
            Case 3224
                Status = "Transmission error (after page break)"
            Case 3230
                Status = "Transmission error"
            Case 3231
                Status = "The receiving fax machine is not compatible"
            Case 3233
                Status = "The receiving fax machine is not compatible"
            Case 3264
                Status = "The receiving fax machine is not compatible"
            Case 3268
                Status = "Transmission error (after page break)"
            Case 3912
                Status = "Phone number not operational"
            Case 3921
                Status = "Phone number not operational"
            Case 3933
                Status = "Busy"
            Case 3935
                Status = "No answer (might be out of paper)"
            Case 3936
                Status = "Human voice answer"
            Case 3937
                Status = "Human voice answer"
            Case 3938
                Status = "Phone number not operational"
            Case 6001
                Status = "Unassigned(Number)"
            Case 6017
                Status = "Busy"
            Case 6027
                Status = "Phone number not operational"
            Case 8021
                Status = "No answer (might be out of paper)"
            Case -1
                Status = "Pre-processing"
            Case -2
                Status = "Ready"
            Case -3
                Status = "Sending"
            Case 204000
                Status = "Rendering error"
            Case 204001
                Status = "Rendering error "
            Case 205000
                Status = "Quota exceeded (Out of money)"
            Case Else
                Status = "Unknown Status Code"
        End Select
        Return Status
    End Function

End Class
