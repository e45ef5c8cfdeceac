' Copies listings from a SQL Server source into new listing rows that are print-only and inactive,
' taking only entity-1 listings flagged print, primary, web and active. It also clears the print
' flag on each listing it copies. Callers set both connection strings, call InitializeConversion,
' supply a StatusMessage, then call RunConversion. RunConversion builds one typed Listing row per
' source row and at once runs an UPDATE for that listing ID through UpdateWC against the
' destination connection. After the loop the whole batch goes to the gateway's
' PopulateListingTable, and a completion message reports the row count.
Imports WelviNo
Imports BelreNo
Imports WelviNo.dsListingTableAdapters
Imports System.Data.SqlClient

Public Class _Conv_Listings_VT
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New (ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor, then adds itself to the container so that the
        ' container's disposal reaches it.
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
    ''' Built in InitializeConversion; RunConversion uses it for IFNull and for the final write, so
    ''' initialization must come first.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' Only the select adapter uses this connection; UpdateWC opens its own connection with the
    ''' destination string.
    ''' </summary>
    Private mobj_SourceConnectionObject As SqlClient.SqlConnection
    Private mobj_SourceDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Collects every converted listing during the loop and is written once after it.
    ''' </summary>
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable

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
    ''' Copies the current values of both connection strings, so set both properties first.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New SqlClient.SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New SqlClient.SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Must be called before RunConversion, which logs every UPDATE statement and the final count
    ''' through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
#End Region

#Region "Custom Functions"

    Public Sub RunConversion()
        Try

            ' A local table, so each call starts from an empty source set whose columns Fill takes
            ' from the select.
            Dim SourceTable_ListingNew As New DataTable

            ' Matches only rows where all four flags are 1 and entityid is 1, ordered by profileid
            ' so listings are copied in profile order.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from listing " & _
                                                                "where entityid in(1) and printlisting = 1 and " & _
                                                                "primarylisting = 1 and weblisting = 1 and active = 1 " & _
                                                                "order by profileid"
            mobj_SourceDataAdapter.Fill(SourceTable_ListingNew)

            Dim r_Generic As DataRow

            Dim l_int_Count As Integer = 0
            For Each r_Generic In SourceTable_ListingNew.Rows

                Dim l_Listing As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow

                Dim l_str_desc As String = ""
                Dim l_str_Statement As String = ""

                ' Counts every source row converted; the final message reports this count.
                l_int_Count += 1

                l_str_desc = r_Generic("descr").ToString().Trim()

                ' Columns assigned straight from the row keep the source value as it is, so a
                ' DBNull in one of them fails the assignment and ends the run; columns passed
                ' through ToString turn DBNull into an empty string.
                l_Listing.ProfileID = r_Generic("profileid")
                l_Listing.CategoryID = r_Generic("categoryid")
                l_Listing.SubCategoryID = r_Generic("subcategoryid")
                l_Listing.DisplayName = r_Generic("displayname").ToString().Trim()
                l_Listing.Website = r_Generic("website").ToString().Trim()
                l_Listing.Email = r_Generic("email").ToString().Trim()
                l_Listing.Descr = l_str_desc
                l_Listing.Expires = r_Generic("expires")
                l_Listing.Keywords = r_Generic("keywords").ToString().Trim()
                ' The copy is set to print-only, not primary and inactive, with the note
                ' "DIR-DIR12", whatever the source flags say.
                l_Listing.WebListing = False
                l_Listing.PrintListing = True
                l_Listing.PrimaryListing = False
                l_Listing.Active = False
                l_Listing.ListingNotes = "DIR-DIR12"
                l_Listing.Directions = r_Generic("directions").ToString().Trim()
                l_Listing.Address1 = r_Generic("address1").ToString().Trim()
                l_Listing.Address2 = r_Generic("address2").ToString().Trim()
                l_Listing.City = r_Generic("city").ToString().Trim()
                l_Listing.State = r_Generic("state").ToString().Trim()
                l_Listing.Zip = r_Generic("zip").ToString().Trim()
                l_Listing.ZipExt = r_Generic("zipext").ToString().Trim()
                l_Listing.SoldBy = r_Generic("soldby")
                ' ChangedBy and both dates mark the row as created by this conversion at run time.
                l_Listing.ChangedBy = "dataconv create new listing"
                l_Listing.DateCreated = DateTime.Now
                l_Listing.DateChanged = DateTime.Now
                l_Listing.BusinessLogo = r_Generic("businesslogo").ToString().Trim()
                l_Listing.ListingPrefix = r_Generic("listingprefix").ToString().Trim()
                l_Listing.DefaultAppearance = r_Generic("defaultappearance")
                l_Listing.ColorHighLightBox = r_Generic("colorhighlightbox").ToString().Trim()
                l_Listing.ColorFont = r_Generic("colorfont").ToString().Trim()
                l_Listing.ColorBorder = r_Generic("colorborder").ToString().Trim()
                l_Listing.BorderSize = r_Generic("bordersize")
                l_Listing.FontStyle = r_Generic("fontstyle").ToString().Trim()
                l_Listing.FontSize = r_Generic("fontsize")
                l_Listing.ShowMap = r_Generic("showmap")
                l_Listing.ShowAddress = r_Generic("showaddress")
                l_Listing.ShowPhone = r_Generic("showphone")
                l_Listing.ShowFax = r_Generic("showfax")
                l_Listing.ShowBusDescr = r_Generic("showbusdescr")
                l_Listing.ShowWebsite = r_Generic("showwebsite")
                l_Listing.ShowEmail = r_Generic("showemail")
                l_Listing.Longitude = r_Generic("longitude").ToString().Trim()
                l_Listing.Latitude = r_Generic("latitude").ToString().Trim()
                l_Listing.MapURL = r_Generic("mapurl").ToString().Trim()
                l_Listing.HTMLOverride = r_Generic("htmloverride").ToString().Trim()
                l_Listing.WebsiteRedirect = r_Generic("websiteredirect").ToString().Trim()
                l_Listing.DateExpires = r_Generic("dateexpires")
                l_Listing.Phone = r_Generic("phone").ToString().Trim()
                l_Listing.Phone2 = r_Generic("phone2").ToString().Trim()
                l_Listing.Fax = r_Generic("fax").ToString().Trim()
                l_Listing.Rep = r_Generic("rep").ToString().Trim()
                l_Listing.OverrideProfileSettings = r_Generic("overrideprofilesettings")
                l_Listing.OverrideSystemPreferences = r_Generic("overridesystempreferences")
                l_Listing.RotateOrder = r_Generic("rotateorder")
                ' EntityID is the only column passed through IFNull, with 0 as its fallback.
                l_Listing.EntityID = mobj_ConversionGateway.IFNull(r_Generic("entityid"), 0)
                l_Listing.ListingTypeID = r_Generic("listingtypeid")
                l_Listing.ShortDescr = r_Generic("shortdescr").ToString().Trim()
                l_Listing.ProductsAndServices = r_Generic("productsandservices").ToString().Trim()
                l_Listing.DetailsListingTypeID = r_Generic("detailslistingtypeid")
                l_Listing.MobileAppListingTypeID = r_Generic("mobileapplistingtypeid")


                mobj_DestTable_Listing.Rows.Add(l_Listing)

                ' The source listingid goes through CLng before it is appended, so a non-numeric
                ' value throws here; the statement clears printlisting and stamps the change.
                l_str_Statement = "update listing set datechanged = getdate(), changedby = 'dataconv update', printlisting = 0 " & _
                                  "where listingid = " & CLng(r_Generic("listingid"))
                mobj_Message.AddMessage("  " & l_str_Statement, StatusMessage.MessageType.Message)
                ' Runs at once against the destination, while the new rows are written only after
                ' the loop, so an exception later in the loop or in PopulateListingTable leaves
                ' the updates already run in place.
                Me.UpdateWC(l_str_Statement)

            Next
            ' Sends the whole batch of new rows to the destination in one call.
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, False, False, Nothing)
            mobj_Message.AddMessage("Conversion Completed " & l_int_Count.ToString(), StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Wraps the full text of the innermost exception in a plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Runs one non-query command on a fresh connection to the destination string with a 30-second
    ''' timeout; it declares no return type and returns nothing to its caller.
    ''' </summary>
    Public Function UpdateWC(ByVal strCommandText As String)

        Try
            Dim destConn As New SqlConnection(mstr_DestinationConnectionString)
            destConn.Open()

            Dim destCommand As New SqlCommand
            destCommand.Connection = destConn
            destCommand.CommandText = strCommandText
            destCommand.CommandTimeout = 30

            destCommand.ExecuteNonQuery()

            destConn.Close()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Function


#End Region

End Class
