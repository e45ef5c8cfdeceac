' Copies profile cities from a source SQL Server database into a destination as affiliation data,
' one affiliation code per distinct city plus one link row per profile. Callers set both
' connection strings, call InitializeConversion, supply a StatusMessage through SetStatusMessage,
' then call RunConversion. RunConversion reads the qualifying profiles, and AddAffPro builds the
' in-memory destination tables row by row. The finished tables then go to the Belbenix_Conversion
' gateway, which is built from the destination connection string.
Imports BraraLin
Imports PelleTro.Shared
Imports System.Data.SqlClient

Public Class _Conv_AffPro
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

        'Add any initialization after the InitializeComponent() call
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    ''' <summary>
    ''' Created in InitializeConversion, so RunConversion fails with a null reference if that call
    ''' is skipped.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Private mstr_DestinationConnectionString As String = ""
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property


    Private mobj_SourceConnectionObject As SqlClient.SqlConnection

    Private mobj_SourceDataAdapter As SqlClient.SqlDataAdapter

    Private mobj_DestConnectionObject As SqlClient.SqlConnection

    Private mobj_DestDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' These tables and the list below are fields and are never cleared, so a second RunConversion
    ''' on the same instance appends to the rows and codes left by the first.
    ''' </summary>
    Private mobj_SourceTable_AffPro As New DataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Holds the upper-cased form of every code already added to the Affiliation table, so codes
    ''' are deduplicated without regard to case.
    ''' </summary>
    Private marl_Affiliation As New ArrayList

    Private mobj_SourceTable_Profile As New DataTable

    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' The connection strings are read here, so both must be set first, and changing them later has
    ''' no effect until this is called again. Both commands allow 360 seconds before timing out.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            '//Initialize the Source DB Variables
            mobj_SourceConnectionObject = New SqlClient.SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New SqlClient.SqlDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            '//Initialize the Destination DB Variables
            mobj_DestConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New SqlClient.SqlDataAdapter

            mobj_DestDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

            '//Create the conversion object
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, which uses this object without a null check for every
    ''' row.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Public Sub RunConversion()
        Try

            ' Selects profiles that have orgind 1 and a non-empty city, and that already have an
            ' AffPro link to one of the two listed codes. Fill opens and closes the connection
            ' itself.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select profileid, city from profile where orgind = 1 and city <> '' and profileid in(select profileid from affpro where affcode in ('SELBETIX Entity', 'MeltaNo Directory'))"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_AffPro)

            Dim drRow As DataRow
            For Each drRow In mobj_SourceTable_AffPro.Rows

                Dim intProfileID As Integer = CInt(drRow("profileid"))

                mobj_Message.AddMessage("Mapping AffPro record for " & intProfileID.ToString.Trim, StatusMessage.MessageType.Message)

                ' The trimmed city becomes the affiliation code, always with code type 17.
                AddAffPro(intProfileID, drRow("city").ToString.Trim, 17)

            Next

            ' When no profile qualifies, neither table is sent to the gateway, but the completion
            ' message is still added.
            If mobj_DestTable_AffPro.Rows.Count > 0 Then

                mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
                mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, False, False, Nothing)

            End If

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Only the innermost exception's full text survives, carried as the message of a new
            ' plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Private Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, ByVal intAffCodeTypeID As Integer)
        Try

            ' For example, with cities "Boston" then "BOSTON", only one Affiliation row is made,
            ' and it keeps the first spelling, "Boston". Both AffPro rows below keep their own
            ' casing.
            If marl_Affiliation.Contains(strAFFCODE.ToUpper) = False Then
                Dim drAffiliation As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = strAFFCODE
                drAffiliation.Descr = strAFFCODE
                drAffiliation.AffCodeTypeID = intAffCodeTypeID

                mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Affiliation.Add(strAFFCODE.ToUpper)
            End If

            ' An AffPro row is added for every call, even when the affiliation already existed.
            Dim drAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            drAffPro.AffCode = strAFFCODE
            drAffPro.ProfileID = intProfileID

            mobj_DestTable_AffPro.Rows.Add(drAffPro)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
End Class
