' Reads address rows from a worksheet named Sheet1 through OLE DB, maps each row with a positive
' profile id into a typed profile-address row, and hands the whole typed table to the conversion
' gateway in one call. Callers set both connection strings, call InitializeConversion to build the
' adapter and gateway from them, call SetStatusMessage, and only then call RunConversion. If
' either of the last two setup calls is skipped, a field is still Nothing and RunConversion fails.
' Progress text goes to the shared StatusMessage once per mapped row and once at the end.
Option Strict Off
Option Explicit On

Imports PelleTro.dsProfileAddress
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class _Conv_AddressesFromExcel
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
        ' already run before the component is added to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

#Region " Variable Declarations "

    ''' <summary>
    ''' Built in InitializeConversion from the destination connection string; RunConversion hands it
    ''' the finished typed table.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Kept across calls and never cleared, so a second RunConversion adds the sheet's rows again
    ''' after those already loaded, and the destination table also keeps its earlier mapped rows.
    ''' </summary>
    Private mobj_SourceTable_ProfileAddress As New DataTable
    Private mobj_DestTable_ProfileAddress As New ProfileAddressDataTable

    Private mobj_Message As StatusMessage

#End Region

#Region " Properties "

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

#End Region

#Region " Public Functions "

    Public Sub InitializeConversion()

        Try

            ' The connection is never opened here; Fill opens and closes it itself when it finds
            ' it closed. The connection strings are read at this point, so changing the properties
            ' later has no effect until this method runs again.
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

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

            ' The bracketed Sheet1$ names the whole worksheet. The filter drops rows whose
            ' profileid is null or empty, and ordering by profileid makes the per-row messages
            ' appear in id order.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "Select * from [Sheet1$] where profileid > '' order by profileid"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileAddress)
            For Each dr As DataRow In mobj_SourceTable_ProfileAddress.Rows
                ' CInt throws on a non-numeric id, which ends the whole run through the Catch
                ' below; ids of zero or less are skipped without a message.
                If Not IsDBNull(dr("profileid")) Then
                    If CInt(dr("profileid")) > 0 Then
                        Dim drProfileAddress As ProfileAddressRow
                        drProfileAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                        mobj_Message.AddMessage("Mapping ProfileAddress Record For ProfileID " & CInt(dr("profileid")), StatusMessage.MessageType.Message)
                        drProfileAddress.ProfileID = CInt(dr("profileid"))
                        ' Null address cells become empty strings, because ToString on DBNull
                        ' yields an empty string.
                        drProfileAddress.Address1 = dr("address1").ToString.Trim
                        drProfileAddress.Address2 = dr("address2").ToString.Trim
                        drProfileAddress.City = dr("city").ToString.Trim
                        drProfileAddress.State = dr("state").ToString.Trim
                        drProfileAddress.Country = ""
                        drProfileAddress.County = ""
                        drProfileAddress.ProfileDefault = False
                        drProfileAddress.DateChanged = Date.Now
                        drProfileAddress.DateCreated = Date.Now
                        ' Start and end dates are both set to the same fixed date rather than left
                        ' null.
                        drProfileAddress.StartDate = CDate("1/1/1900")
                        drProfileAddress.EndDate = CDate("1/1/1900")
                        ' When the zip cell is null, Zip and ZipExt are not assigned and keep
                        ' whatever the new row holds by default.
                        If Not IsDBNull(dr("zip")) Then
                            If Len(dr("zip").ToString.Trim) >= 5 Then
                                ' For "12345-6789" the trimmed length is 10, so Zip takes "12345",
                                ' and because 10 > 6 ZipExt takes Substring(6), "6789", dropping
                                ' the separator at index 5. "12345-" (length 6) gives ZipExt "",
                                ' and "1234" (length 4) leaves both fields empty.
                                drProfileAddress.Zip = dr("zip").ToString.Trim.Substring(0, 5)
                                If Len(dr("zip").ToString.Trim) > 6 Then
                                    drProfileAddress.ZipExt = dr("zip").ToString.Trim.Substring(6)
                                Else
                                    drProfileAddress.ZipExt = ""
                                End If
                            Else
                                drProfileAddress.Zip = ""
                                drProfileAddress.ZipExt = ""
                            End If
                        End If
                        ' Every imported row gets the same address type, the same description and
                        ' type id 9.
                        drProfileAddress.AddressType = "Legislative"
                        drProfileAddress.Descr = "Legislator Address"
                        drProfileAddress.AddressTypeID = 9
                        mobj_DestTable_ProfileAddress.Rows.Add(drProfileAddress)
                    End If
                End If
            Next
            ' Called once after the loop, so this call is not made if any row throws while being
            ' mapped.
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' The rethrown exception carries the innermost exception's full text, stack trace
            ' included, as its message rather than as an InnerException.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

#End Region

End Class
