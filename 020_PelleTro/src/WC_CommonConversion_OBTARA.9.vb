' Converts records read through an OLE DB source into destination data set tables: addresses
' become profile address rows, users become user rows plus two fixed accounts, and list-serve and
' group descriptions become profile affiliations through MapAffPro. The address, list-serve and
' group source tables are filled from the source once, on first use while empty, and later calls
' filter them in memory. Both affiliation methods share marl_AffPro, a list of profile ID joined
' to description, so the same pair is mapped only once across them. DeleteBillingWithoutProfile
' instead runs SQL straight against the destination database.
Imports WelviNo
Imports System.Data.OleDb
Imports BraraLin
Imports System.Data.SqlClient
Imports PelleTro.Exhibitor_DS
Imports Excel = Microsoft.Office.Interop.Excel
Imports Belbenix_Ext
Imports PrisaLin
Imports BelreNo
Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Looks up one address whose addr_id, compared as text, equals intAddID and appends a
    ''' ProfileAddress row for the given profile; if no source row matches, nothing is added.
    ''' </summary>
    Public Overridable Sub MapAddress(ByVal strAddressType As String, ByVal intAddID As String, ByVal intProfileID As Integer)


        Dim drNewRows As DataRow

        ' The same date goes into both StartDate and EndDate of every new row.
        Dim dateNULL As Date = "1/1/1900"
        'load sorce table ahead of time
        If mobj_SourceTable_ADDR.Rows.Count < 1 Then
            Dim objSourceDataAdapter As OleDbDataAdapter = GetSourceDataAdapter()
            objSourceDataAdapter.SelectCommand.CommandText = "select * from addr"
            objSourceDataAdapter.Fill(mobj_SourceTable_ADDR)
            objSourceDataAdapter.Dispose()
        End If

        drNewRows = (From row In mobj_SourceTable_ADDR.Rows().Cast(Of Data.DataRow)() Where row("addr_id").ToString = intAddID).FirstOrDefault


        If Not drNewRows Is Nothing Then

            Dim objDestinationRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
            objDestinationRow.BeginEdit()
            ' Matching is case-insensitive; any other type leaves AddressTypeID and ProfileDefault
            ' at their row defaults, while AddressType below still stores the caller's text
            ' unchanged.
            Select Case strAddressType.ToUpper
                Case "MAILING"
                    With objDestinationRow
                        .AddressTypeID = 2
                        .ProfileDefault = False
                    End With
                Case "BILLING"
                    With objDestinationRow
                        .AddressTypeID = 4
                        .ProfileDefault = False
                    End With

                Case "PHYSICAL"
                    With objDestinationRow
                        .AddressTypeID = 3
                        .ProfileDefault = False
                    End With

            End Select
            objDestinationRow.Address1 = ConversionGateway.IFNull(drNewRows("address1"), "").ToString.Trim
            objDestinationRow.Address2 = ConversionGateway.IFNull(drNewRows("address2"), "").ToString.Trim
            objDestinationRow.AddressType = strAddressType
            objDestinationRow.City = ConversionGateway.IFNull(drNewRows("city"), "").ToString.Trim
            objDestinationRow.State = ConversionGateway.IFNull(drNewRows("state"), "").ToString.Trim
            objDestinationRow.Country = ConversionGateway.IFNull(drNewRows("country"), "").ToString.Trim
            objDestinationRow.County = ConversionGateway.IFNull(drNewRows("county"), "").ToString.Trim
            objDestinationRow.DateChanged = Date.Now
            objDestinationRow.DateCreated = Date.Now
            objDestinationRow.Descr = ""
            objDestinationRow.EndDate = dateNULL
            objDestinationRow.ProfileID = intProfileID
            objDestinationRow.StartDate = dateNULL
            ' Splits the zip: "12345-6789" (ten characters) gives Zip "12345" and ZipExt "-6789";
            ' a six-character value gives ZipExt ""; anything under five characters blanks both
            ' fields.
            If Len(ConversionGateway.IFNull(drNewRows("zip"), "").ToString.Trim) >= 5 Then
                objDestinationRow.Zip = drNewRows("zip").ToString.Trim.Substring(0, 5)
                If Len(drNewRows("zip").ToString.Trim) > 6 Then
                    objDestinationRow.ZipExt = drNewRows("zip").ToString.Trim.Substring(5)
                Else
                    objDestinationRow.ZipExt = ""
                End If
            Else
                objDestinationRow.Zip = ""
                objDestinationRow.ZipExt = ""
            End If
            objDestinationRow.EndEdit()
            mobj_DestTable_ProfileAddress.Rows.Add(objDestinationRow)
        End If

    End Sub
    ''' <summary>
    ''' Builds one user row per distinct non-blank username from the source secu table, numbering
    ''' them in username order, then appends two fixed accounts and reloads user initials from the
    ''' destination.
    ''' </summary>
    Public Overridable Sub AddUsers()
        Dim iCount As Integer

        Me.AddMessage("Extracting Users")
        Dim arlUcode As New ArrayList
        Dim objSourceTable As New DataTable
        Dim objSourceDataAdapter As OleDbDataAdapter = GetSourceDataAdapter()
        objSourceDataAdapter.SelectCommand.CommandText = "select * from secu order by username"
        objSourceDataAdapter.Fill(objSourceTable)
        objSourceDataAdapter.Dispose()
        ' UserNum counter; it advances for each new distinct username even when the row is not
        ' added because the destination table already holds that name.
        Dim iRCID As Integer = 1
        Dim dtStart As DateTime = DateTime.Now
        For Each objSourceRow As System.Data.DataRow In objSourceTable.Rows
            If (objSourceRow("username").ToString.Trim <> "") Then
                ' arlUcode keeps a username repeated in the source from being numbered a second
                ' time.
                If Not arlUcode.Contains(objSourceRow("username").ToString.Trim) Then
                    Dim objDestinationRow As DsUsers.UsersRow

                    objDestinationRow = mobj_DestTable_Users.NewUsersRow()
                    objDestinationRow.ProfileId = 0
                    objDestinationRow.UserNum = iRCID
                    objDestinationRow.UserName = objSourceRow("username").ToString.Trim
                    objDestinationRow.FullName = objSourceRow("fullname").ToString.Trim
                    objDestinationRow.Pass = objSourceRow("password").ToString.Trim
                    objDestinationRow.DateCreated = DateTime.Now
                    objDestinationRow.DateChanged = DateTime.Now
                    Dim newUsername As String = objSourceRow("username").ToString.Trim

                    ' Checks rows already present in mobj_DestTable_Users, so a name loaded
                    ' earlier is not added again.
                    Dim res = From row In mobj_DestTable_Users.Rows().Cast(Of DsUsers.UsersRow)() Where row("Username").ToString = newUsername


                    If res.Count < 1 Then
                        mobj_DestTable_Users.Rows.Add(objDestinationRow)
                    End If
                    arlUcode.Add(objSourceRow("username").ToString.Trim)
                    iRCID += 1

                End If
            End If
            iCount += 1
        Next
        ' This extra step leaves one number unused: with three distinct usernames the loop ends at
        ' 4, so the two fixed accounts get 5 and 6.
        iRCID += 1

        Dim objSpecialRow As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        objSpecialRow.ProfileId = 0
        objSpecialRow.UserNum = iRCID
        objSpecialRow.UserName = "supportadmin"
        objSpecialRow.FullName = "Belbenix Support Account"
        objSpecialRow.Pass = "<SUPPORT_PASSWORD>"
        objSpecialRow.DateCreated = Date.Now
        objSpecialRow.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(objSpecialRow)

        iRCID += 1
        objSpecialRow = mobj_DestTable_Users.NewUsersRow
        objSpecialRow.ProfileId = 0
        objSpecialRow.UserNum = iRCID
        objSpecialRow.UserName = "admin"
        objSpecialRow.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        objSpecialRow.Pass = "<ADMIN_PASSWORD>"
        objSpecialRow.DateCreated = Date.Now
        objSpecialRow.DateChanged = DateTime.Now

        mobj_DestTable_Users.Rows.Add(objSpecialRow)

        ' Initials are the upper-cased first letter of FullName plus the letter after its first
        ' space, so "Jane Doe" gives "JD"; with no space CHARINDEX returns 0 and the first letter
        ' repeats, as in "AA" for "Admin".
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select UserNum, FullName, CAST(LEFT(UPPER(FullName),1) as VarChar(1)) + Cast(SubString(UPPER(FullName),CHARINDEX(' ',FullName)+1,1) as VarChar(1)) as Initials from users"
        mobj_DestinationDataAdapter.Fill(mobj_TempTable_Users)
    End Sub
    ''' <summary>
    ''' Adds one affiliation for each list-serve description linked to the rep, skipping profile and
    ''' description pairs already in marl_AffPro.
    ''' </summary>
    Public Overridable Sub AddListServeAffiliations(ByVal intRepID As Integer, intProfileID As Integer)


        ' The joined list-serve query runs only while the cached table is empty; later calls
        ' filter the cached rows by conv_rep_id.
        If mobj_SourceTable_ListServe.Rows.Count < 1 Then
            Dim objSourceDataAdapter As OleDbDataAdapter = GetSourceDataAdapter()
            objSourceDataAdapter.SelectCommand.CommandText = "select descript, lsex.rep_id as conv_rep_id from lsex inner join lsls on lsex.lsls_id = lsls.lsls_id"
            objSourceDataAdapter.Fill(mobj_SourceTable_ListServe)
            objSourceDataAdapter.Dispose()
        End If


        For Each affil In (From row In mobj_SourceTable_ListServe.Rows().Cast(Of Data.DataRow)() Where row("conv_rep_id") = intRepID).Select(Function(row) row("descript").ToString.Trim)

            ' The key is the profile ID as text followed by the description, the same form
            ' Add_GRPS_Affiliations uses, so a description found by both methods is mapped once.
            If Not marl_AffPro.Contains(CStr(intProfileID) & affil) Then
                MapAffPro(intProfileID, affil, 0)
                marl_AffPro.Add(CStr(intProfileID) & affil)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Maps each qualifying group description of the rep to an affiliation of the profile that
    ''' GetProfileIDFromRepID returns for that rep.
    ''' </summary>
    Public Overridable Sub Add_GRPS_Affiliations(ByVal intRepID As Integer, intOrgID As Integer, strFName As String, strLName As String)


        If mobj_SourceTable_Groups.Rows.Count < 1 Then
            Dim objSourceTable As New DataTable

            Dim objSourceDataAdapter As OleDbDataAdapter = GetSourceDataAdapter()
            objSourceDataAdapter.SelectCommand.CommandText = "select * from grps inner join grpd on grps.primry_grp = grpd.primry_grp and grps.second_grp = grpd.second_grp"
            objSourceDataAdapter.Fill(mobj_SourceTable_Groups)
            objSourceDataAdapter.Dispose()
        End If
        ' rep_id is compared with the rep ID converted to text.
        Dim drGroupRows As IEnumerable(Of Data.DataRow) = (From row In mobj_SourceTable_Groups.Rows().Cast(Of Data.DataRow)() Where row("rep_id") = intRepID.ToString)

        Dim intProfileID As Integer = GetProfileIDFromRepID(intRepID)
        For Each drGroupRow In drGroupRows
            'need to account for duplicate groups
            If ConversionGateway.IFNull(drGroupRow("grp_desc"), "").ToString.Trim <> "" Then
                ' Any description containing INACTIVE, in any letter case, is skipped.
                If Not drGroupRow("grp_desc").ToString.Trim.ToUpper.Contains("INACTIVE") Then
                    ' Keeps a group whose end_date equals the fixed literal or lies after the
                    ' current moment; a past end date drops it, and CDate throws if end_date holds
                    ' a database null.
                    If (CDate(drGroupRow("end_date")) = "12/30/1899") Or CDate(drGroupRow("end_date")) > Date.Now Then
                        If Not marl_AffPro.Contains(CStr(intProfileID) & drGroupRow("grp_desc").ToString.Trim) Then
                            MapAffPro(intProfileID, drGroupRow("grp_desc").ToString.Trim, 0)
                            marl_AffPro.Add(CStr(intProfileID) & drGroupRow("grp_desc").ToString.Trim)
                        End If
                    End If

                End If

            End If
        Next

    End Sub
    ''' <summary>
    ''' Removes billing rows, and profile addresses of type 'billing', whose profileid has no match
    ''' in profile; both statements are sent as one batch.
    ''' </summary>
    Public Overridable Sub DeleteBillingWithoutProfile()
        Dim objConnection As SqlConnection
        Dim objCommand As SqlCommand
        Try
            objConnection = New SqlConnection(DestinationConnectionString)
            objConnection.Open()
            objCommand = New SqlCommand
            objCommand.Connection = objConnection
            objCommand.CommandText = "delete from billing where profileid not in (select profileid from profile) " &
                "delete from profileaddress where addresstype = 'billing' and profileid not in (select profileid from profile)"
            ' The value is in seconds, so the batch may run up to six minutes.
            objCommand.CommandTimeout = 360
            Dim i As Integer = objCommand.ExecuteNonQuery
        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the innermost exception's text, so callers
            ' cannot catch the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub


End Class
