' Converts contact rows from an Excel sheet read over OLE DB into a typed contact table and hands
' them to a conversion gateway bound to a SQL Server destination. Callers set both connection
' strings, call InitializeConversion to build the connections, adapters and gateway, attach a
' status message with SetStatusMessage, and then call RunConversion. For each sheet row,
' RunConversion looks up the destination organisation profile by name, builds a contact row from
' the sheet columns, and collects it in the class-level table. It passes that table to the
' gateway's PopulateContactTable once, after every row has been added.
Imports System.Data.OleDb
Public Class _Conv_Contacts_Excel
    Inherits System.ComponentModel.Component

#Region "CLASS LEVEL PRIVATE VARIABLES"
    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    'Conversion syntax gateway object
    Private mobj_ConversionGateway As Belbenix_Conversion
    'For Excel Source
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    Private mobj_DestinationConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Created once per instance; each RunConversion call adds its rows here before passing the
    ''' table to the gateway.
    ''' </summary>
    Private mobj_DestTable_Contact As dsContact.ContactDataTable = New dsContact.ContactDataTable

    'Initialize status object
    Private mobj_Message As StatusMessage
#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chaining to the parameterless constructor runs InitializeComponent before the instance
        ' is registered with the container.
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Only the designer container is disposed here; the connections and adapters are not
        ' touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#Region "PROPERTIES"
    Public Property SourceConnectionString As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property
    Public Property DestinationConnectionString As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property
#End Region
#Region "METHODS"
    ''' <summary>
    ''' Reads the connection strings when it runs, so they must be set first; RunConversion needs
    ''' the adapters and gateway created here.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            'Initialize objects for source database access
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Command timeouts are in seconds, so 360 allows six minutes per query.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            'Initialize objects for destination DB access
            mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            'Initialize object to hold Conversion Syntax Functions;
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    'Initializes a status message profile.
    Public Sub SetStatusMessage(StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
    'Runs the conversion
    Public Sub RunConversion()
        Try
            Dim dt_SourceContact As DataTable
            Dim dr_SourceContact As DataRow
            Dim dr_DestContact As dsContact.ContactRow
            Dim i_NewOrgProfileId As Integer
            Dim dt_Name As DataTable

            'populate the profile table
            dt_SourceContact = New DataTable
            ' Rows whose orgname is blank are filtered out at the source and never converted.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where orgname <> ''"
            mobj_SourceDataAdapter.Fill(dt_SourceContact)

            'add contacts
            For Each dr_SourceContact In dt_SourceContact.Rows

                i_NewOrgProfileId = 0
                dt_Name = New DataTable
                ' TOP 1 returns at most one profile. If no organisation profile matches, ProfileId
                ' stays 0 because of the reset above.
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select top 1 profileid from profile where orgind = 1 and orgname = @orgname"
                ' The same command object is reused for every row, so the previous @orgname
                ' parameter must be removed before it is added again.
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@orgname", dr_SourceContact.Item("orgname").ToString().Trim())
                dt_Name.Clear()
                mobj_DestinationDataAdapter.Fill(dt_Name)
                If (dt_Name.Rows.Count > 0) Then
                    For Each dr_ProfileId As DataRow In dt_Name.Rows
                        i_NewOrgProfileId = CInt(dr_ProfileId("profileid"))
                    Next
                End If

                dr_DestContact = mobj_DestTable_Contact.NewContactRow
                dr_DestContact.ProfileId = i_NewOrgProfileId

                ' ContactDate is assigned only when the gateway's IsValidDate accepts the cell;
                ' otherwise it keeps the typed row's default.
                If mobj_ConversionGateway.IsValidDate(dr_SourceContact.Item("datecont")) Then
                    dr_DestContact.ContactDate = CType(dr_SourceContact("datecont"), Date)
                End If

                ' A cell that arrives as DBNull cannot be cast to String, so a blank type, notes,
                ' username or descript cell raises an exception and stops the run.
                dr_DestContact.ContactType = CType(dr_SourceContact("type"), String)
                dr_DestContact.Descr = CType(dr_SourceContact("notes"), String)

                dr_DestContact.DateCreated = Date.Now
                dr_DestContact.DateChanged = Date.Now
                dr_DestContact.ReminderDate = CType("1/1/1900", Date)
                dr_DestContact.ChangedBy = "wc conversion"

                ' Val reads only the leading number, so "12x" gives 12 and fills TalkedWith, while
                ' "abc" or an empty cell gives 0 and leaves it blank.
                If (Val(dr_SourceContact.Item("rep_id")) > 0) Then
                    dr_DestContact.TalkedWith = dr_SourceContact.Item("fname").ToString().Trim() & " " & dr_SourceContact.Item("lname").ToString().Trim()
                Else
                    dr_DestContact.TalkedWith = ""
                End If

                dr_DestContact.Contactee = CType(dr_SourceContact("username"), String)
                dr_DestContact.Subject = CType(dr_SourceContact("descript"), String)
                mobj_DestTable_Contact.Rows.Add(dr_DestContact)
            Next

            ' All rows are passed to the gateway in one call, after the loop has finished.
            mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, False, False, Nothing)
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Rethrows as a new Exception whose message is the innermost exception's full text,
            ' including its stack trace.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region
End Class
