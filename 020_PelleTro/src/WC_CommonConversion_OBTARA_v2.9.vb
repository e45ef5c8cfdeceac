' Copies records from an OLE DB source database into typed destination tables, and also runs a
' cleanup directly on the SQL Server destination. The address, list-serve and group lookups each
' load their whole source table into a shared member table the first time they are called, then
' filter that cached table in memory by id on every later call. The list-serve and group paths
' both send affiliations through MapAffPro and share the key list marl_AffPro, so neither path
' maps the same profile and description pair twice. Users are copied with duplicate names dropped,
' two fixed accounts are appended, and initials are then read back from the destination.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.String
Imports BraraLin.ConversionDal
Imports BelreNo
Imports System.Data.DataTableExtensions

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion






    ''' <summary>
    ''' Builds one ProfileAddress row for a profile from the source address whose addr_id matches
    ''' intAddID, and adds nothing when no address matches.
    ''' </summary>
    Public Overridable Sub MapAddress(strAddressType As String, intAddID As String, intProfileID As Integer)
        ' Both StartDate and EndDate are set to this fixed date instead of being left empty.
        Dim dateNull As Date = ("1/1/1900")

        ' The source addr table is loaded only while the cached table is empty, so later calls
        ' reuse it and do not see source rows added after the first load.
        If mobj_SourceTable_ADDR.Rows.Count < 1 Then
            Dim myAdapter1 As OleDbDataAdapter = GetSourceDataAdapter()
            myAdapter1.SelectCommand.CommandText = "select * from addr"
            myAdapter1.Fill(mobj_SourceTable_ADDR)
            myAdapter1.Dispose()
        End If


        ' Takes the first matching row, so any further rows that share the same addr_id are
        ' ignored.
        Dim IQueryTable_ADDR = (From row As DataRow In mobj_SourceTable_ADDR.Rows
                                Where row("addr_id") = intAddID
                                Select row).FirstOrDefault
        Dim drSource As DataRow = CType(IQueryTable_ADDR, DataRow)

        If Not drSource Is Nothing Then

            Dim drProfileAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
            drProfileAddress.BeginEdit()

            ' The match is case-insensitive. Any type other than these three leaves AddressTypeID
            ' and ProfileDefault unset, although the original text is still stored in AddressType.
            Select Case strAddressType.ToUpper
                Case "MAILING"
                    drProfileAddress.AddressTypeID = 2
                    drProfileAddress.ProfileDefault = False
                Case "BILLING"
                    drProfileAddress.AddressTypeID = 4
                    drProfileAddress.ProfileDefault = False
                Case "PHYSICAL"
                    drProfileAddress.AddressTypeID = 3
                    drProfileAddress.ProfileDefault = False
            End Select

            drProfileAddress.Address1 = IFNull(drSource("address1"), "").ToString.Trim
            drProfileAddress.Address2 = IFNull(drSource("address2"), "").ToString.Trim
            drProfileAddress.AddressType = strAddressType
            drProfileAddress.City = IFNull(drSource("city"), "").ToString.Trim
            drProfileAddress.State = IFNull(drSource("state"), "").ToString.Trim
            drProfileAddress.Country = IFNull(drSource("country"), "").ToString.Trim
            drProfileAddress.County = IFNull(drSource("county"), "").ToString.Trim
            drProfileAddress.DateChanged = Date.Now
            drProfileAddress.DateCreated = Date.Now
            drProfileAddress.Descr = ""
            drProfileAddress.EndDate = dateNull
            drProfileAddress.ProfileID = intProfileID
            drProfileAddress.StartDate = dateNull

            ' Zip keeps the first five characters of the trimmed value and ZipExt keeps everything
            ' after them. For example, "12345-6789" gives "12345" and "-6789". A six-character
            ' value gives an empty ZipExt, and anything shorter than five characters clears both
            ' fields.
            If Len(IFNull(drSource("zip"), "").ToString.Trim) >= 5 Then
                drProfileAddress.Zip = drSource("zip").ToString.Trim.Substring(0, 5)
                If Len(drSource("zip").ToString.Trim) > 6 Then
                    drProfileAddress.ZipExt = drSource("zip").ToString.Trim.Substring(5)
                Else
                    drProfileAddress.ZipExt = ""
                End If
            Else
                drProfileAddress.Zip = ""
                drProfileAddress.ZipExt = ""
            End If

            drProfileAddress.EndEdit()
            ' The row is added only after EndEdit, so it enters the table with all of its fields
            ' already set.
            mobj_DestTable_ProfileAddress.Rows.Add(drProfileAddress)

        End If
    End Sub


    ''' <summary>
    ''' Copies source users in username order into mobj_DestTable_Users, adds the two fixed
    ''' accounts, and then fills mobj_InitialsTable_Users from the destination users table.
    ''' </summary>
    Public Overridable Sub AddUsers()

        AddMessage("Extracting Users")

        Dim arl_Users = New ArrayList
        ' Unlike the other source tables, this one is recreated and reloaded on every call.
        mobj_SourceTable_Users = New DataTable()
        Dim myAdapter As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        myAdapter.SelectCommand.CommandText = "select * from secu order by username"
        myAdapter.Fill(mobj_SourceTable_Users)
        myAdapter.Dispose()

        Dim intUserNumber As Integer = 1
        Dim dtNow As Date = Date.Now

        Dim drSource As DataRow

        Dim intCount As Integer = 0
        ' A row is skipped when its username is blank or its trimmed username was already seen in
        ' this call, because arl_Users records each name that has been handled.
        For Each drSource In mobj_SourceTable_Users.Rows
            'get data from previous db
            If String.IsNullOrWhiteSpace(drSource("username")) = False AndAlso Not arl_Users.Contains(drSource("username").ToString.Trim) Then
                Dim drDestination As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
                drDestination.ProfileId = 0
                drDestination.UserNum = intUserNumber
                drDestination.UserName = drSource("username").ToString.Trim
                drDestination.FullName = drSource("fullname").ToString.Trim
                drDestination.Pass = drSource("password").ToString.Trim
                drDestination.DateCreated = Date.Now
                drDestination.DateChanged = Date.Now

                Dim strUsername As String = drSource("username").ToString.Trim

                ' Find Duplicates of drDestination
                Dim QueryDestination = (From Destinationrow As DsUsers.UsersRow In mobj_DestTable_Users.Rows
                                        Where Destinationrow.UserName = strUsername
                                        Select Destinationrow).Count

                ' A row is not added when the destination already holds that username, but
                ' intUserNumber still advances and the name is still recorded, so user numbers can
                ' skip values.
                If QueryDestination < 1 Then
                    mobj_DestTable_Users.Rows.Add(drDestination)
                End If

                arl_Users.Add(drSource("username").ToString.Trim)
                intUserNumber = intUserNumber + 1
            End If
            intCount = intCount + 1
        Next

        'add system administrator account

        intUserNumber = intUserNumber + 1
        Dim drSystem As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        drSystem.ProfileId = 0
        drSystem.UserNum = intUserNumber
        drSystem.UserName = "supportadmin"
        drSystem.FullName = "Belbenix Support Account"
        drSystem.Pass = "CHANGE_ME_PASSWORD"
        drSystem.DateCreated = Date.Now
        drSystem.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(drSystem)

        'add administrator account

        intUserNumber = intUserNumber + 1
        Dim dradmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        dradmin.ProfileId = 0
        dradmin.UserNum = intUserNumber
        dradmin.UserName = "admin"
        dradmin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        dradmin.Pass = "admin"
        dradmin.DateCreated = Date.Now
        dradmin.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(dradmin)

        ' Initials are the upper-cased first letter of FullName plus the letter after its first
        ' space, so "jane doe" gives "JD". When there is no space, CHARINDEX returns 0, so "Admin"
        ' gives "AA".
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select UserNum, FullName, CAST(LEFT(UPPER(FullName),1) as VarChar(1)) + Cast(SubString(UPPER(FullName),CHARINDEX(' ',FullName)+1,1) as VarChar(1)) as Initials from users"
        mobj_DestinationDataAdapter.Fill(mobj_InitialsTable_Users)

    End Sub


    ''' <summary>
    ''' Maps each list-serve description linked to the rep as an affiliation of the given profile,
    ''' loading the joined lsex/lsls source once into a cache.
    ''' </summary>
    Public Overridable Sub AddListServeAffiliations(intRepID As Integer, intProfileID As Integer)
        ' Get the ListServe Affiliation information
        If mobj_SourceTable_ListServe.Rows.Count < 1 Then
            Dim myAdapter2 As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            myAdapter2.SelectCommand.CommandText = "select descript, lsex.rep_id as conv_rep_id from lsex inner join lsls on lsex.lsls_id = lsls.lsls_id"
            myAdapter2.Fill(mobj_SourceTable_ListServe)
            myAdapter2.Dispose()
        End If


        ' This is a deferred query, so it runs against the cached table when the loop enumerates
        ' it.
        Dim strList = From row As DataRow In mobj_SourceTable_ListServe.Rows
                      Where row("conv_rep_id") = intRepID
                      Select row("descript").ToString.Trim


        For Each strItem In strList
            ' The key is the profile id text followed directly by the description, so profile 12
            ' with "Board" gives "12Board".
            If Not marl_AffPro.Contains(intProfileID.ToString & strItem) Then
                MapAffPro(intProfileID, strItem, 0)
                marl_AffPro.Add(intProfileID.ToString & strItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the rep's group descriptions as affiliations of the profile looked up from the rep id,
    ''' using a grps/grpd join that is loaded once into mobj_SourceTable_Groups.
    ''' </summary>
    Public Overridable Sub Add_GRPS_Affiliations(intRepID As Integer, intOrgID As Integer, strFName As String, strLName As String)

        If mobj_SourceTable_Groups.Rows.Count < 1 Then
            Dim mobj_SourceTable_Grps As New DataTable()
            Dim myAdapter As OleDbDataAdapter = GetSourceDataAdapter()
            myAdapter.SelectCommand.CommandText = "select * from grps inner join grpd on grps.primry_grp = grpd.primry_grp and grps.second_grp = grpd.second_grp"
            myAdapter.Fill(mobj_SourceTable_Groups)
            myAdapter.Dispose()
        End If

        Dim IQueryTable_Groups = (From row As DataRow In mobj_SourceTable_Groups.Rows
                                  Where row("rep_id") = intRepID
                                  Select row)
        Dim drSource As DataRow

        Dim intProfileID As Integer = GetProfileIDFromRepID(intRepID)

        For Each drSource In IQueryTable_Groups

            ' A group is kept only when its description is not blank and does not contain
            ' "INACTIVE" in any case. Its end_date must also equal 12/30/1899, the zero value of
            ' an OLE Automation date, or fall after the current time. Finally, its key must not
            ' already be in marl_AffPro.
            If Not (String.IsNullOrWhiteSpace(IFNull(drSource("grp_desc"), ""))) AndAlso
                Not drSource("grp_desc").ToString.Trim.ToUpper.Contains("INACTIVE") AndAlso
                    ((CType(drSource("end_date"), DateTime) = CDate("12/30/1899")) Or (CType(drSource("end_date"), DateTime) > Date.Now)) AndAlso
                    Not marl_AffPro.Contains(intProfileID.ToString & drSource("grp_desc").ToString.Trim) Then

                MapAffPro(intProfileID, drSource("grp_desc").ToString.Trim, 0)
                marl_AffPro.Add(intProfileID.ToString & drSource("grp_desc").ToString.Trim)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Deletes destination billing data whose profile no longer exists, using its own connection to
    ''' the destination database.
    ''' </summary>
    Public Overridable Sub DeleteBillingWithoutProfile()
        Try
            Dim objConnection = New SqlConnection(DestinationConnectionString)

            objConnection.Open()

            Dim cm As SqlCommand = New SqlCommand
            cm.Connection = objConnection
            ' Both deletes run in a single batch. The first removes billing rows and the second
            ' removes profile addresses of type 'billing', in each case where the profileid has no
            ' match in the profile table.
            cm.CommandText = "delete from billing where profileid not in (select profileid from profile) delete from profileaddress where addresstype = 'billing' and profileid not in (select profileid from profile)"
            cm.CommandTimeout = 360
            cm.ExecuteNonQuery()


        Catch ex As Exception
            ' The base exception's full text, including its stack trace, becomes the message of a
            ' new plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub


End Class
