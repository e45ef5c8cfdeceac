' Reads the rows of the listserve worksheet in an Excel workbook that have a non-empty email,
' through OLE DB, and turns each row into a new person profile plus a pair of mirrored
' Employer/Employee relation rows. Callers set both connection strings, then call
' InitializeConversion to build the source adapter and the Belbenix_Conversion gateway. They then
' hand over a StatusMessage through SetStatusMessage and call RunConversion. RunConversion builds
' rows in in-memory typed tables, numbering profiles from a counter field, and only after the loop
' passes both tables to the gateway to be written.
Imports WelviNo
Imports WelviNo.dsProfileTableAdapters
Imports BelreNo
Imports System.Data.OleDb

Public Class _Conv_ListServeProfilesFromExcel
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New (ByVal Container As System.ComponentModel.IContainer)
        MyClass.New
        Container.Add (Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New ()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose (ByVal disposing As Boolean)
        ' Only a true disposing call releases the designer container; the base class is disposed
        ' in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose (disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough ()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region


#Region "Member Vars"
    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; every IFNull call
    ''' and both final Populate calls go through it, so RunConversion needs InitializeConversion
    ''' first.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' The select command uses this connection; it is never opened here, because Fill opens a
    ''' closed connection itself and closes it again afterwards.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Untyped table whose columns Fill takes from the worksheet; RunConversion reads its rows by
    ''' column name, such as "fname" or "personal title".
    ''' </summary>
    Private mobj_SourceTable_ProfileNew As New DataTable

    ''' <summary>
    ''' Typed destination tables keep every new row in memory until RunConversion hands them to the
    ''' gateway at the end.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    ''' <summary>
    ''' Next profile ID to assign: three source rows get 89745, 89746 and 89747, leaving the field
    ''' at 89748.
    ''' </summary>
    Private mint_NewProfileID As Integer = 89745

#End Region

#Region "Inherited Properties"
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

#Region "Inherited Functions"
    ''' <summary>
    ''' Copies the current values of both connection strings, so set both properties before calling
    ''' this.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Allows up to 360 seconds for the worksheet read.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Must be called before RunConversion, which writes one message per row and one at the end
    ''' through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
#End Region

#Region "Custom Functions"
    Public Sub RunConversion()
        Try
            ' The Excel OLE DB provider addresses a worksheet as [name$]; the filter drops rows
            ' whose email cell is empty.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [listserve$] where email <> ''"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileNew)

            Dim r_Generic As DataRow
            For Each r_Generic In mobj_SourceTable_ProfileNew.Rows
                Dim l_Profile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                Dim new_Relation As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim inv_Relation As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow


                l_Profile.ProfileId = mint_NewProfileID
                l_Profile.OrgInd = False
                ' Each text field goes through the gateway's IFNull with an empty-string fallback,
                ' then ToString and Trim.
                l_Profile.FirstName = mobj_ConversionGateway.IFNull(r_Generic("fname"), "").ToString.Trim
                l_Profile.LastName = mobj_ConversionGateway.IFNull(r_Generic("lname"), "").ToString.Trim
                l_Profile.Prefix = mobj_ConversionGateway.IFNull(r_Generic("prefix"), "").ToString.Trim
                l_Profile.Mi = mobj_ConversionGateway.IFNull(r_Generic("mi"), "").ToString.Trim
                l_Profile.Suffix = mobj_ConversionGateway.IFNull(r_Generic("suffix"), "").ToString.Trim
                l_Profile.Email = mobj_ConversionGateway.IFNull(r_Generic("email"), "").ToString.Trim
                ' Left cuts Title to the destination column's MaxLength so the typed row accepts
                ' it.
                l_Profile.Title = Left(mobj_ConversionGateway.IFNull(r_Generic("personal title"), "").ToString.Trim, Me.mobj_DestTable_Profile.TitleColumn.MaxLength)
                ' ASF is "Last, First", e.g. "Lee, Ann".
                l_Profile.ASF = l_Profile.LastName & ", " & l_Profile.FirstName
                ' Prefix and middle initial add their spaces only when present: "Dr", "Ann", "B",
                ' "Lee" gives "Dr Ann B Lee", while an empty prefix and initial give "Ann Lee".
                l_Profile.ReportName = (IIf(l_Profile.Prefix <> "", l_Profile.Prefix & " ", "") & l_Profile.FirstName & IIf(l_Profile.Mi <> "", " " & l_Profile.Mi & " ", " ") & l_Profile.LastName).ToString.Trim
                l_Profile.Address1 = mobj_ConversionGateway.IFNull(r_Generic("address1"), "").ToString.Trim
                l_Profile.Address2 = mobj_ConversionGateway.IFNull(r_Generic("address2"), "").ToString.Trim
                l_Profile.City = mobj_ConversionGateway.IFNull(r_Generic("city"), "").ToString.Trim
                l_Profile.State = mobj_ConversionGateway.IFNull(r_Generic("state"), "").ToString.Trim

                ' Zip takes the first five characters and ZipExt everything from index 6, which
                ' skips index 5: "12345-6789" gives "12345" and "6789", "123456" gives "12345" and
                ' an empty ZipExt, and "1234" leaves both empty.
                If Len(mobj_ConversionGateway.IFNull(r_Generic("zip"), "").ToString.Trim) >= 5 Then
                    l_Profile.Zip = mobj_ConversionGateway.IFNull(r_Generic("zip"), "").ToString.Trim.Substring(0, 5)
                    If Len(mobj_ConversionGateway.IFNull(r_Generic("zip"), "").ToString.Trim) > 6 Then
                        l_Profile.ZipExt = mobj_ConversionGateway.IFNull(r_Generic("zip"), "").ToString.Trim.Substring(6)
                    Else
                        l_Profile.ZipExt = ""
                    End If
                Else
                    l_Profile.Zip = ""
                    l_Profile.ZipExt = ""
                End If
                l_Profile.WorkPhone = mobj_ConversionGateway.IFNull(r_Generic("work phone"), "").ToString.Trim
                l_Profile.HomePhone = ""
                l_Profile.Fax = mobj_ConversionGateway.IFNull(r_Generic("fax"), "").ToString.Trim
                l_Profile.County = ""
                l_Profile.Sal5 = mobj_ConversionGateway.IFNull(r_Generic("dba"), "").ToString.Trim
                l_Profile.Sal6 = mobj_ConversionGateway.IFNull(r_Generic("salutation 6"), "").ToString.Trim
                l_Profile.DateChanged = Date.Now
                l_Profile.DateCreated = Date.Now

                ' One log line per profile, written before the row joins the table.
                mobj_Message.AddMessage(l_Profile.ReportName & " " & l_Profile.Zip & " " & l_Profile.ZipExt, StatusMessage.MessageType.Message)
                mobj_DestTable_Profile.Rows.Add(l_Profile)

                ' Fixed profile 89682 becomes the Employer of the new profile; type IDs 1 and 2
                ' name the two directions.
                new_Relation.ProfileID = 89682
                new_Relation.RelProfileID = mint_NewProfileID
                new_Relation.RelationTypeID = 1
                new_Relation.RelationType = "Employer"
                new_Relation.InvRelationTypeID = 2
                new_Relation.InvRelationType = "Employee"
                new_Relation.Title = l_Profile.Title
                new_Relation.ReceivesCommunication = True
                new_Relation.DateChanged = Date.Now
                new_Relation.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(new_Relation)

                ' The inverse row swaps both profile IDs and both type pairs, so the new profile
                ' records 89682 through type 2, Employee.
                inv_Relation.ProfileID = new_Relation.RelProfileID
                inv_Relation.RelProfileID = new_Relation.ProfileID
                inv_Relation.RelationTypeID = new_Relation.InvRelationTypeID
                inv_Relation.RelationType = new_Relation.InvRelationType
                inv_Relation.InvRelationTypeID = new_Relation.RelationTypeID
                inv_Relation.InvRelationType = new_Relation.RelationType
                inv_Relation.MainContact = False
                inv_Relation.DateChanged = Date.Now
                inv_Relation.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(inv_Relation)

                ' Advanced only after the profile and both relations have used the current value,
                ' so all three share one ID.
                mint_NewProfileID += 1
            Next

            ' Profiles are written before relations, and the Boolean arguments differ between the
            ' two calls.
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, False, True, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, False, False, Nothing)
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Rethrows a plain Exception whose message is the full text of the innermost
            ' exception, including its type and stack trace.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
        
    End Sub 
#End Region

End Class
