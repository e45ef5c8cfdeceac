' Reads people to add from an Excel sheet through OLE DB. For each person it looks up their
' organisation profile in the destination SQL Server database by orgid. For every organisation row
' found it builds in memory a new individual profile, a pair of employer/employee relation rows
' and an AffPro row. The caller sets both connection strings, then calls InitializeConversion to
' build the source adapter and the gateway, then SetStatusMessage, and only then RunConversion,
' which would otherwise fail on a null reference. Nothing built in the loop reaches the
' destination until the gateway's Populate methods run after the loop ends, so an exception
' mid-loop passes none of the accumulated rows on.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports WL = PelleTro.dsProfile
Imports WL_Address = PelleTro.dsProfileAddress
Imports WL_AffPro = PelleTro.DsAffPro
Imports WL_Relations = PelleTro.dsProfileRelations
Public Class _Conv_ProfilesFromExcel
    Inherits Component

    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; RunConversion uses
    ''' it for IFNull checks and to hand the finished tables to the destination.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    '   these variables are set by the encapsulating UC
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    '   source tables
    Private mobj_SourceTable_ProfileNew As New DataTable
    Private mobj_SourceTable_ProfileExistingInd As New DataTable
    ''' <summary>
    ''' Cleared and refilled for each spreadsheet row, so it only holds the organisation rows
    ''' matching the current orgid.
    ''' </summary>
    Private mobj_SourceTable_ProfileExistingOrg As New DataTable

    '   destination tables
    Private mobj_DestTable_Profile As New WL.ProfileDataTable
    ''' <summary>
    ''' Typed destination tables collect rows for the whole run and are passed to the gateway
    ''' together at the end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_ProfileAddress As New WL_Address.ProfileAddressDataTable
    Private mobj_DestTable_AffPro As New WL_AffPro.AffProDataTable
    Private mobj_DestTable_ProfileRelations As New WL_Relations.ProfileRelationsDataTable

    ''' <summary>
    ''' Next ProfileId to hand out; each created profile takes the current value and it is then
    ''' incremented, so a run numbers profiles 98300, 98301 and so on, and a later RunConversion
    ''' call on the same instance continues where the last one stopped.
    ''' </summary>
    Private mint_NewProfileID As Integer = 98300

    Private mobj_Message As StatusMessage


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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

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
    ''' Only builds objects: the OLE DB connection is not opened here, because DataAdapter.Fill
    ''' opens and closes a closed connection itself.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter()
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Timeout in seconds for the spreadsheet query.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            '   create conversion gateway object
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

            '   declare local variables
            Dim intCount_ProfileNew As Integer
            Dim intCount_ProfileExistingOrg As Integer

            '   load source data tables
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [names to add$] where orgid > 0 order by orgid"
            ' The bracketed name ending in $ is the OLE DB syntax for a worksheet; only rows with
            ' a positive orgid are read, in orgid order.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileNew)

            intCount_ProfileNew = mobj_SourceTable_ProfileNew.Rows.Count
            mobj_Message.AddMessage("New count " & intCount_ProfileNew, StatusMessage.MessageType.Message)


            For Each dr_Profile As DataRow In mobj_SourceTable_ProfileNew.Rows
                ' The SQL filter already drops non-positive orgids, but the value is checked again
                ' before the CType to Integer so a null cell does not reach the cast.
                If Not IsDBNull(dr_Profile.Item("orgid")) AndAlso CType(dr_Profile.Item("orgid"), Integer) > 0 Then

                    mobj_Message.AddMessage("ORGID " & dr_Profile.Item("ORGID") & " Last Name " & dr_Profile.Item("last").ToString.Trim, StatusMessage.MessageType.Message)

                    ' Each spreadsheet row opens its own destination connection just long enough
                    ' to read the organisation profile whose profileid equals the orgid.
                    Dim Conn As New SqlConnection(mstr_DestinationConnectionString)
                    Conn.Open()
                    Dim da As New SqlDataAdapter
                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.Connection = Conn
                    ' Clearing first keeps rows from the previous spreadsheet row out of the loop
                    ' below.
                    mobj_SourceTable_ProfileExistingOrg.Clear()
                    da.SelectCommand.CommandText = "select * from profile where profileid = " & CType(dr_Profile.Item("orgid"), Integer)
                    da.Fill(mobj_SourceTable_ProfileExistingOrg)
                    Conn.Close()


                    intCount_ProfileExistingOrg = mobj_SourceTable_ProfileExistingOrg.Rows.Count
                    mobj_Message.AddMessage("    ORG count " & intCount_ProfileExistingOrg, StatusMessage.MessageType.Message)


                    ' If no profile has that ID the spreadsheet row produces nothing; each
                    ' matching row produces a separate new person.
                    For Each dr_ExistingOrg As DataRow In mobj_SourceTable_ProfileExistingOrg.Rows

                        '   create new data row objects from table objects
                        Dim dr_DestinationProfile As WL.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                        ' Both relation rows are created up front; the EA row is filled first
                        ' because the AE row copies its values.
                        Dim dr_DestinationRelationsAE As WL_Relations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                        Dim dr_DestinationRelationsEA As WL_Relations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                        '   do these manually
                        dr_DestinationProfile.ProfileId = mint_NewProfileID
                        ' Marks the new profile as an individual; the name, e-mail and title that
                        ' follow come from the spreadsheet row.
                        dr_DestinationProfile.OrgInd = False
                        dr_DestinationProfile.FirstName = dr_Profile.Item("first").ToString().Trim
                        dr_DestinationProfile.LastName = dr_Profile.Item("last").ToString.Trim
                        dr_DestinationProfile.Email = dr_Profile.Item("email").ToString.Trim
                        ' Title is cut to its first 50 characters after trimming; Left returns the
                        ' whole string when it is shorter.
                        dr_DestinationProfile.Title = Left(dr_Profile.Item("title").ToString.Trim, 50)

                        ' Sort and display names come from the trimmed names: first "Ann", last
                        ' "Lee" gives ASF "Lee, Ann" and ReportName "Ann Lee".
                        dr_DestinationProfile.ASF = dr_DestinationProfile.LastName & ", " & dr_DestinationProfile.FirstName
                        dr_DestinationProfile.ReportName = dr_DestinationProfile.FirstName & " " & dr_DestinationProfile.LastName

                        '   do these from existing org profile
                        dr_DestinationProfile.Address1 = dr_ExistingOrg.Item("address1").ToString.Trim
                        dr_DestinationProfile.Address2 = dr_ExistingOrg.Item("address2").ToString.Trim
                        dr_DestinationProfile.City = dr_ExistingOrg.Item("city").ToString.Trim
                        dr_DestinationProfile.State = dr_ExistingOrg.Item("state").ToString.Trim
                        dr_DestinationProfile.Zip = dr_ExistingOrg.Item("zip").ToString.Trim

                        ' An inherit value of "Y" in either case, with spaces trimmed, stores the
                        ' organisation's profileid as the address source; anything else, including
                        ' a blank cell, stores 0.
                        dr_DestinationProfile.InheritAddressFrom = IIf(mobj_ConversionGateway.IFNull(dr_Profile.Item("inherit"), "").ToString.Trim.ToUpper = "Y", dr_ExistingOrg.Item("profileid"), 0)

                        '   fix phone number
                        If mobj_ConversionGateway.IFNull(dr_Profile.Item("phone"), "").ToString.Trim <> "" Then
                            ' The sheet's phone is used when it has non-blank text; otherwise the
                            ' organisation's work phone is copied.
                            dr_DestinationProfile.WorkPhone = dr_Profile.Item("phone").ToString.Trim
                        Else
                            dr_DestinationProfile.WorkPhone = dr_ExistingOrg.Item("workphone").ToString.Trim
                        End If

                        dr_DestinationProfile.HomePhone = dr_ExistingOrg.Item("homephone").ToString.Trim
                        dr_DestinationProfile.Fax = dr_ExistingOrg.Item("fax").ToString.Trim
                        dr_DestinationProfile.ZipExt = dr_ExistingOrg.Item("zipext").ToString.Trim
                        dr_DestinationProfile.County = dr_ExistingOrg.Item("county").ToString.Trim

                        ' Fixed UC1 value tags every profile this conversion creates.
                        dr_DestinationProfile.UC1 = "New From Excel"

                        dr_DestinationProfile.DateChanged = DateTime.Now
                        dr_DestinationProfile.DateCreated = DateTime.Now
                        mobj_DestTable_Profile.Rows.Add(dr_DestinationProfile)


                        '   create relations row - employer first
                        dr_DestinationRelationsEA.ProfileID = dr_ExistingOrg.Item("profileid")
                        ' For organisation 500 and new ID 98300 the EA row reads 500 to 98300 as
                        ' Employer (1) with inverse Employee (2), and the AE row below mirrors it
                        ' as 98300 to 500, Employee (2) with inverse Employer (1).
                        dr_DestinationRelationsEA.RelProfileID = mint_NewProfileID
                        dr_DestinationRelationsEA.RelationTypeID = 1
                        dr_DestinationRelationsEA.RelationType = "Employer"

                        dr_DestinationRelationsEA.InvRelationTypeID = 2
                        dr_DestinationRelationsEA.InvRelationType = "Employee"

                        dr_DestinationRelationsEA.Title = dr_DestinationProfile.Title

                        dr_DestinationRelationsEA.ReceivesCommunication = True
                        dr_DestinationRelationsEA.DateChanged = DateTime.Now
                        dr_DestinationRelationsEA.DateCreated = DateTime.Now

                        mobj_DestTable_ProfileRelations.Rows.Add(dr_DestinationRelationsEA)

                        '   create relations row - employee next
                        dr_DestinationRelationsAE.ProfileID = dr_DestinationRelationsEA.RelProfileID
                        ' The AE row swaps the IDs and the type/inverse pair of the EA row, so
                        ' both directions of the relation are stored and stay consistent.
                        dr_DestinationRelationsAE.RelProfileID = dr_DestinationRelationsEA.ProfileID

                        dr_DestinationRelationsAE.RelationTypeID = dr_DestinationRelationsEA.InvRelationTypeID
                        dr_DestinationRelationsAE.RelationType = dr_DestinationRelationsEA.InvRelationType

                        dr_DestinationRelationsAE.InvRelationTypeID = dr_DestinationRelationsEA.RelationTypeID
                        dr_DestinationRelationsAE.InvRelationType = dr_DestinationRelationsEA.RelationType

                        dr_DestinationRelationsAE.MainContact = False
                        dr_DestinationRelationsAE.DateChanged = DateTime.Now
                        dr_DestinationRelationsAE.DateCreated = DateTime.Now

                        mobj_DestTable_ProfileRelations.Rows.Add(dr_DestinationRelationsAE)

                        '   affpro
                        Dim dr_DestinationAffPro As WL_AffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
                        ' The AffPro row gives the new profile the "E-Calendar Master" code;
                        ' BeginEdit and EndEdit wrap the two assignments before the row is added.
                        dr_DestinationAffPro.BeginEdit()
                        dr_DestinationAffPro.AffCode = "E-Calendar Master"
                        dr_DestinationAffPro.ProfileID = mint_NewProfileID
                        dr_DestinationAffPro.EndEdit()
                        mobj_DestTable_AffPro.Rows.Add(dr_DestinationAffPro)


                        ' Incremented only after the profile, both relation rows and the AffPro
                        ' row have used the same ID.
                        mint_NewProfileID += 1

                    Next

                End If

            Next

            '   fill the tables in the destination application
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, False, True, Nothing)
            ' The gateway receives the profile table before the address, AffPro and relation
            ' tables; only the profile call passes True as its third argument.
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, False, False, Nothing)

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' The caller gets a new exception whose message is the innermost exception's full
            ' ToString text, including its stack trace; the original is not attached as
            ' InnerException.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

End Class
