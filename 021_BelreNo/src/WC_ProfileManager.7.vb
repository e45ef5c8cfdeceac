' Loads and checks profile data for the profile manager. Each public method opens its own data
' layer, builds a SQL text, reads rows through dataLayer.DataReader, closes the reader and
' disposes the layer in Finally. Methods that return WC_Profile objects map each row with
' MapDataReaderToObject and then record the mapped values as the object's original values. The
' others return id lists, name/value lists, flags or a single number from ExecuteScalarCommand.
' GetPrimaryRelations and GetIndividualsByEmailAndRelatedParentOrg collect ids first and load full
' profiles through GetProfileList and GetProfileFromProfileID. No state is kept between calls
' apart from what the inherited helpers hold.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.Linq
Imports WelviNo

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase

#Region "CRUD Methods"

    ''' <summary>
    ''' Finds profiles whose email or user name equals the given text, so one value can match either
    ''' way of signing in. Blank or whitespace-only input returns an empty list without touching the
    ''' database. A Nothing argument throws when Trim is called.
    ''' </summary>
    Public Function GetProfilesByEmail(ByVal Email As String) As List(Of WC_Profile)
        Dim coll As New List(Of WC_Profile)
        Dim sqlCmd As String

        If Email.Trim <> "" Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try
                sqlCmd = "Select " & GetProfileListMappingFieldList() & " From Profile_View  Where Profile_Email = '" & Email.Replace("'", "") & "' OR Profile_Username = '" & Email.Replace("'", "") & "'"
                dataLayer.OpenDataReader(sqlCmd, CommandType.Text, Nothing)
                While dataLayer.DataReader.Read
                    Dim profile As New WC_Profile
                    MapDataReaderToObject(dataLayer.DataReader, profile)
                    ' Every loader in this class does this right after mapping, so a freshly read
                    ' profile starts with its original values equal to its current ones.
                    profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    coll.Add(profile)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                ' Runs whether the read succeeds or throws, so the data layer is released on every
                ' path.
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    ''' <summary>
    ''' Both values must be non-blank. Because And does not short-circuit, both Trim calls run, so a
    ''' Nothing password throws even when the email is blank.
    ''' </summary>
    Public Function GetProfilesByEmailAndPassword(ByVal Email As String, ByVal Password As String) As List(Of WC_Profile)
        Dim coll As New List(Of WC_Profile)
        Dim sqlCmd As String

        If Email.Trim <> "" And Password.Trim <> "" Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try
                ' Unlike GetProfilesByEmail, this matches only Profile_Email and not the user
                ' name. The two "<> ''" clauses mean a profile whose stored email or password is
                ' empty never matches. Both inputs go through WC_Data.GetStringSQLValue before
                ' being placed in the text.
                sqlCmd = "Select " & GetProfileListMappingFieldList() & " From Profile_View  Where Profile_Email <> '' And Profile_Password <> '' And Profile_Email = " & WC_Data.GetStringSQLValue(Email) & " And Profile_Password = " & WC_Data.GetStringSQLValue(Password)
                dataLayer.OpenDataReader(sqlCmd)
                While dataLayer.DataReader.Read
                    Dim profile As New WC_Profile
                    MapDataReaderToObject(dataLayer.DataReader, profile)
                    profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    coll.Add(profile)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    ''' <summary>
    ''' The optional argument defaults to an empty string, which returns an empty list at once, so
    ''' calling this with no argument never queries.
    ''' </summary>
    Public Function GetProfilesByAffiliationDescr(Optional ByVal AffiliationDescr As String = "") As List(Of WC_Profile)
        Dim coll As New List(Of WC_Profile)
        Dim sqlCmd As String

        If AffiliationDescr.Trim <> "" Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try
                ' Goes from a profile to its affiliations through the AffPro link table and
                ' matches Affiliation.Descr exactly. It selects every Profile_view column instead
                ' of GetProfileListMappingFieldList, so mapping relies on the view's own column
                ' names.
                sqlCmd = "SELECT Profile_view.* FROM Profile_view INNER JOIN AffPro ON Profile_View.Profile_ProfileId = AffPro.ProfileID INNER JOIN Affiliation ON AffPro.AffCode = Affiliation.AffCode WHERE Affiliation.Descr = @Descr"
                Dim params As New List(Of SqlParameter)
                Dim Descr As New SqlParameter
                Descr.ParameterName = "@Descr"
                ' AnsiString sends the parameter as varchar. The description travels as a real
                ' parameter here and is not spliced into the text.
                Descr.DbType = DbType.AnsiString
                Descr.Value = AffiliationDescr
                params.Add(Descr)
                dataLayer.OpenDataReader(sqlCmd, CommandType.Text, params)
                While dataLayer.DataReader.Read
                    Dim profile As New WC_Profile
                    MapDataReaderToObject(dataLayer.DataReader, profile)
                    profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    coll.Add(profile)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function
#End Region

#Region "Loading Methods"

    ''' <summary>
    ''' Finds the profiles that hold a primary relation to any of the given ids: ProfileRelations
    ''' rows whose RelProfileID is in the input and whose relation type has PrimaryRelation = 1 give
    ''' their ProfileID. For example, input {5, 9} and a primary row (ProfileID 100, RelProfileID 5)
    ''' yields profile 100. An empty input returns an empty list.
    ''' </summary>
    Public Function GetPrimaryRelations(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_Profile)
        Dim coll As New List(Of WC_Profile)
        Dim sqlCmd As String

        If ProfileIDs.Count > 0 Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try

                If ProfileIDs.Count > 0 Then
                    Dim primaryProfileIDs As List(Of Integer) = New List(Of Integer)()
                    sqlCmd = "Select ProfileID From ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where PrimaryRelation = 1 And ProfileRelations.RelProfileID  in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                    dataLayer.OpenDataReader(sqlCmd)
                    While dataLayer.DataReader.Read
                        ' An owner is added once per matching row, so a profile that is primary
                        ' for two of the inputs appears twice in primaryProfileIDs.
                        primaryProfileIDs.Add(dataLayer.DataReader.GetInt32(0))
                    End While
                    dataLayer.CloseDataReader()
                    ' Full profile objects come from GetProfileList. The id query only supplies
                    ' which profiles to load.
                    coll = GetProfileList(primaryProfileIDs)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    ''' <summary>
    ''' Fills a new row with neutral defaults: empty strings for text, False for flags, 0 for ids
    ''' and counts, and 1900-01-01 for dates that have no real value. Every column named here must
    ''' exist in the row's table, or the DataRow indexer throws ArgumentException at the first
    ''' missing name.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As DataRow)
        Row("ProfileId") = 0
        Row("OrgInd") = False
        Row("OrgName") = ""
        Row("FirstName") = ""
        Row("LastName") = ""
        Row("Mi") = ""
        Row("Prefix") = ""
        Row("Suffix") = ""
        Row("Title") = ""
        Row("Address1") = ""
        Row("Address2") = ""
        Row("City") = ""
        Row("State") = ""
        Row("Zip") = ""
        Row("ZipExt") = ""
        Row("County") = ""
        Row("Country") = ""
        Row("WorkPhone") = ""
        Row("PhoneDefault") = ""
        Row("HomePhone") = ""
        Row("CellPhone") = ""
        Row("Ext") = ""
        Row("Fax") = ""
        Row("Email") = ""
        Row("Website") = ""
        Row("Member") = False
        Row("Prospect") = False
        Row("Employee") = False
        Row("Vendor") = False
        Row("ReportName") = ""
        Row("ASF") = ""
        Row("EmployeesFT") = 0
        Row("EmployeesPT") = 0
        Row("NAICSCode") = ""
        Row("SicCode") = ""
        Row("Referredby") = ""
        Row("SalFormal") = ""
        Row("SalInformal") = ""
        Row("SalMailLabel") = ""
        Row("Sal4") = ""
        Row("Sal5") = ""
        Row("Sal6") = ""
        Row("Gender") = ""
        Row("SSN") = ""
        Row("TaxID") = ""
        Row("BirthDate") = New DateTime(1900, 1, 1)
        ' The two stamps are set to the current local time as a culture-formatted string, not as a
        ' DateTime like the 1900-01-01 dates. A DateTime column must parse that text back.
        Row("DateCreated") = DateTime.Now.ToString
        Row("DateChanged") = DateTime.Now.ToString
        Row("UC1") = ""
        Row("UC2") = ""
        Row("UC3") = ""
        Row("UC4") = ""
        Row("UC5") = ""
        Row("UC6") = ""
        Row("UC7") = ""
        Row("UC8") = ""
        Row("UC9") = ""
        Row("UC10") = ""
        Row("UserName") = ""
        Row("Password") = ""
        Row("PreferedContact") = ""
        Row("Inactive") = False
        Row("DateInactive") = New DateTime(1900, 1, 1)
        Row("CustStatus") = ""
        Row("SoldBy") = 0
        Row("AssignedTo") = 0
        Row("BillManually") = False
        Row("PreferredPaymentMethod") = ""
        Row("CreditRating") = ""
        Row("DBA") = ""
        Row("NoEmail") = False
        Row("ImageURL") = ""
        Row("NoFax") = False
        Row("InheritAddressFrom") = 0
        Row("PreferredEmailType") = ""
        Row("InheritPhoneFrom") = 0
        Row("NextContactDate") = New DateTime(1900, 1, 1)
        Row("FD_RotateOrder") = 0
        Row("Customers") = 0
        Row("EncryptedProfileID") = ""

        ' Set after the other defaults, on its own.
        Row("MembershipLevelId") = 0
    End Sub

#End Region

    ''' <summary>
    ''' Returns the ProfileID of every profile whose Email is in the given list. An address with no
    ''' profile adds nothing, and an address shared by several profiles adds several ids, so the
    ''' result size need not match the input. A non-empty ConnectionString picks the database to
    ''' query; an empty one uses the default layer.
    ''' </summary>
    Public Function GetProfileIDsFromEmailAddresses(ByVal EmailAddresses As List(Of String), Optional ByVal ConnectionString As String = "") As List(Of Integer)
        Dim coll As New List(Of Integer)
        Dim sql As String
        If EmailAddresses.Count > 0 Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            If ConnectionString <> "" Then
                dataLayer = InitializeDataAccessLayer(ConnectionString)
            Else
                dataLayer = InitializeDataAccessLayer()
            End If
            Try
                ' Email must match exactly one of the listed addresses. The list is turned into
                ' the IN clause by WC_ListHelper with its second argument True.
                sql = "Select Profile.ProfileID From Profile Where Profile.Email in (" + WC_ListHelper.ConvertListToCommaSeperatedString(EmailAddresses, True) + ")"
                dataLayer.OpenDataReader(sql, CommandType.Text, Nothing)
                While dataLayer.DataReader.Read
                    coll.Add(dataLayer.DataReader.GetInt32(0))
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    'Version to get the types of information the Mobile App shows on the viewer
    Public Function GetProfilesDetailsForMobile(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_NamedList(Of WC_NameValueValue))
        ' Builds one WC_NamedList per profile, holding every column of the query below as a
        ' WC_NameValueValue of column name, value and .NET field type. The list's Name is the
        ' profile id. An empty id list returns an empty result without querying.
        Dim collProfilesDT As New List(Of WC_NamedList(Of WC_NameValueValue))
        If ProfileIDs.Count > 0 Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()

            Try
                Dim sql As String = ""
                ' The SQL sits in an XML literal so it can span lines. The "&lt;&gt;" entities
                ' turn into "<>" when .Value is read. Each due amount is line amount plus line
                ' adjustments, minus payments and payment adjustments. Invoice_Current sums
                ' non-zero amounts less than 30 days past due, and Invoice_120 sums those 120 or
                ' more days past due. For example, 100 with a -10 adjustment and 50 paid leaves
                ' 40: it counts as current 10 days after the due date, as 120 after 130 days, and
                ' in neither after 60. MC_ columns come from the first related profile flagged
                ' MainContact, or 0 and '' when there is none.
                Dim SQLstmt As XElement = <xml>
                                                       SELECT
Profile_ProfileId = Profile.ProfileId 
, Profile_OrgInd = Profile.OrgInd 
, Profile_OrgName = Profile.OrgName
, Profile_FirstName = Profile.FirstName
, Profile_LastName = Profile.LastName
, Profile_Mi = Profile.Mi 
, Profile_Prefix = Profile.Prefix 
, Profile_Suffix = Profile.Suffix 
, Profile_Title = Profile.Title
, Profile_Address1 = Profile.Address1 
, Profile_Address2 = Profile.Address2
, Profile_City = Profile.City
, Profile_State = Profile.State
, Profile_Zip = Profile.Zip
, Profile_ZipExt = Profile.ZipExt
, Profile_County = Profile.County
, Profile_Country = Profile.Country
, Profile_WorkPhone = Profile.WorkPhone
, Profile_PhoneDefault = Profile.PhoneDefault
, Profile_HomePhone = Profile.HomePhone
, Profile_CellPhone = Profile.CellPhone
, Profile_Ext = Profile.Ext
, Profile_Fax = Profile.Fax
, Profile_Email = Profile.Email
, Profile_Website = Profile.Website
, Profile_Member = Profile.Member
, Profile_ReportName = Profile.ReportName
, Profile_ASF = Profile.ASF
, MC_ProfileId = ISNULL(MainContact.ProfileId, 0)
, MC_FirstName = ISNULL(MainContact.FirstName, '')
, MC_LastName = ISNULL(MainContact.LastName, '')
, Listing_PrimaryListingCategory = ISNULL((Select TOP 1 ListingCategory.Category From Listing Inner Join ListingCategory On  Listing.CategoryID = ListingCategory.CategoryID Where Profile.ProfileID = Listing.ProfileID AND  Listing.PrimaryListing = 1 AND listing.Active = 1 AND (Listing.Expires = 0 or (Listing.Expires =  1 AND Listing.DateExpires > GetDate()))), '')
, SM_IconPath = ISNULL((STUFF((Select ', ' + CAST(SocialMediaType.Image1 as varchar(150)) From SocialMediaType Left Outer Join SocialMedia On SocialMedia.SocialMediaTypeID = SocialMediaType.SocialMediaTypeID Where SocialMedia.ProfileID = Profile.ProfileId And SocialMedia.Active = 1 And SocialMediaType.Active = 1 for xml path('')),1,1,'')), '')
, Invoice_Current = ISNULL((Select sum(AdjustedAmountDue) as TotalAdjustedAmountDue From (Select (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) As AdjustedAmountDue From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum  Where (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) &lt;&gt; 0 AND (DateDiff(day, Invoice.DateDue, GetDate()) &lt; 30) AND Invoice.ProfileID = Profile.ProfileId) x), 0)
, Invoice_120 = ISNULL((Select sum(AdjustedAmountDue) as TotalAdjustedAmountDue From (Select (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) As AdjustedAmountDue From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum  Where (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) &lt;&gt; 0 AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) AND Invoice.ProfileID = Profile.ProfileId) x), 0)
, Billing_Dues = ISNULL((Select sum(Billing.YearlyAmount) From Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND RevenueItems.DuesType = 1 AND Profile.ProfileID = Billing.ProfileID), 0)
, Billing_TotalBillings = ISNULL((Select sum(Billing.YearlyAmount) From Billing WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND Profile.ProfileID = Billing.ProfileID), 0)
From Profile
Outer Apply (Select Top 1 Profile_MC.ProfileID, Profile_MC.FirstName, Profile_MC.LastName From ProfileRelations Inner Join Profile Profile_MC  on ProfileRelations.RelProfileID = Profile_MC.ProfileID Where ProfileRelations.ProfileID = Profile.ProfileID and ProfileRelations.MainContact = 1) As MainContact
Where Profile.ProfileId In ([[ProfileIDs]])
                                                   </xml>
                ' [[ProfileIDs]] is replaced by the id list as comma-separated integers, giving
                ' for example "In (12,40,77)".
                sql = SQLstmt.Value.Replace("[[ProfileIDs]]", WC_ListHelper.ConvertListOfIntegerToCSV(ProfileIDs))

                ' The query has no ORDER BY, so the result's order need not follow the order of
                ' ProfileIDs.
                dataLayer.OpenDataReader(sql, CommandType.Text, Nothing)
                While dataLayer.DataReader.Read
                    Dim coll As New WC_NamedList(Of WC_NameValueValue)
                    ' Walks every column in SELECT order, so adding a column to the query adds an
                    ' entry to each list with no code change.
                    For i As Integer = 0 To dataLayer.DataReader.FieldCount - 1
                        Dim nameValue As New WC_NameValueValue
                        nameValue.Name = dataLayer.DataReader.GetName(i).ToString
                        ' Profile_ columns are not wrapped in ISNULL, so their values can be
                        ' DBNull. The MC_, listing, icon, invoice and billing columns fall back to
                        ' '' or 0.
                        nameValue.Value1 = dataLayer.DataReader.Item(i)
                        nameValue.Value2 = dataLayer.DataReader.GetFieldType(i)
                        coll.Add(nameValue)
                    Next
                    ' Column 0 is Profile_ProfileId, so a profile with id 1234 gets the list name
                    ' "1234". That lets callers find a profile's list by its id.
                    coll.Name = dataLayer.DataReader.GetInt32(0).ToString
                    collProfilesDT.Add(coll)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return collProfilesDT
    End Function

    ''' <summary>
    ''' Returns the active individual profiles (Inactive = 0, OrgInd = 0) that have the given email
    ''' and sit on the RelProfileID side of a relation owned by ProfileID. A blank email or a
    ''' ProfileID of 0 or less returns an empty list.
    ''' </summary>
    Public Function GetIndividualsByEmailAndRelatedParentOrg(ByVal Email As String, ByVal ProfileID As Integer) As List(Of WC_Profile)
        Dim coll As New List(Of WC_Profile)
        If Email.Trim <> "" And ProfileID > 0 Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try
                Dim sql As String = ""
                Dim SQLstmt As XElement = <xml>
SELECT Profile.ProfileID
FROM Profile 
    INNER JOIN ProfileRelations ON Profile.ProfileID = ProfileRelations.RelProfileID 
WHERE Profile.Inactive = 0 AND Profile.OrgInd = 0 AND Profile.Email = '[[email]]' AND ProfileRelations.ProfileID = [[ProfileID]]
                                                   </xml>
                sql = SQLstmt.Value.ToString()
                ' Quotes in the email are doubled, so "o'neil" becomes "o''neil", which SQL reads
                ' as one quote. The integer ProfileID is converted to text by Replace.
                sql = sql.Replace("[[email]]", Email.Replace("'", "''")).Replace("[[ProfileID]]", ProfileID)
                dataLayer.OpenDataReader(sql, CommandType.Text, Nothing)
                While dataLayer.DataReader.Read
                    Dim profile As New WC_Profile
                    Dim relatedProfileId As Integer = dataLayer.DataReader.GetInt32(0)
                    ' The query supplies only ids. Each full profile comes from
                    ' GetProfileFromProfileID, which replaces the empty WC_Profile created just
                    ' above.
                    profile = GetProfileFromProfileID(relatedProfileId)
                    profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    coll.Add(profile)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    ''' <summary>
    ''' Returns one entry per found profile: Name is ReportName, Value1 the ProfileID and Value2 the
    ''' Email. Ids with no profile add nothing, and the row order is whatever the database returns.
    ''' </summary>
    Public Function GetProfilesWithEmailAsNameValueValue(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_NameValueValue)
        Dim coll As New List(Of WC_NameValueValue)
        Dim sqlStmt As String
        If ProfileIDs.Count > 0 Then
            Dim dataLayer As WC_Data = InitializeDataAccessLayer()
            Try
                Dim primaryProfileIDs As List(Of Integer) = New List(Of Integer)()
                sqlStmt = "Select ReportName, ProfileID, Email From Profile Where Profile.ProfileID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(ProfileIDs) & ")"
                dataLayer.OpenDataReader(sqlStmt)
                While dataLayer.DataReader.Read
                    Dim nameValue As New WC_NameValueValue
                    nameValue.Name = dataLayer.DataReader.GetString(0)
                    nameValue.Value1 = dataLayer.DataReader.GetInt32(1)
                    nameValue.Value2 = dataLayer.DataReader.GetString(2)
                    coll.Add(nameValue)
                End While
                dataLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataLayer.Dispose()
            End Try
        End If
        Return coll
    End Function

    ''' <summary>
    ''' Returns the distinct RelProfileIDs that ProfileID points to through relations whose type has
    ''' PrimaryRelation = 1. This is the reverse direction of GetPrimaryRelations, which goes from
    ''' RelProfileID back to the owning ProfileID.
    ''' </summary>
    Public Function GetPrimaryRelatedProfileIDs(ByVal ProfileID As Integer) As List(Of Integer)
        Dim profileIDs As New List(Of Integer)

        Dim dataLayer As New WC_Data("")
        Try
            Dim sqlStmt As XElement = <xml>
SELECT distinct tmp.RelProfileID As ProfileID 
from profile 
join (
  Select * from ProfileRelations where RelationID in (
    select profilerelations.RelationID from profilerelations where profilerelations.profileid=@Profile_ID
  ) 
  and profilerelations.profileid=@Profile_ID
)tmp on tmp.relProfileID = profile.ProfileID 
and tmp.RelationTypeID in (
select relationtypeid from relationtype where PrimaryRelation=1
)
                                   </xml>
            Dim sql As String
            sql = CStr(sqlStmt)
            ' Puts a DECLARE/SET in front of the query so both uses of @Profile_ID take the
            ' integer. For ProfileID 42 the text starts "Declare @Profile_ID int;Set @Profile_ID =
            ' 42;SELECT distinct ...".
            sql = "Declare @Profile_ID int;Set @Profile_ID = " & ProfileID & ";" & sql.ToString
            dataLayer.OpenDataReader(sql, CommandType.Text, Nothing)
            While dataLayer.DataReader.Read
                ' The value is turned into text and converted back to Integer as it is added to
                ' the list.
                profileIDs.Add(dataLayer.DataReader.Item("ProfileID").ToString)
            End While
            dataLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try
        Return profileIDs
    End Function

    ''' <summary>
    ''' The check has a direction: it is True only when a row has ProfileID = ProfileID1 and
    ''' RelProfileID = ProfileID2. Swapping the arguments can change the answer.
    ''' </summary>
    Public Function AreProfilesRelated(ByVal ProfileID1 As Integer, ByVal ProfileID2 As Integer) As Boolean
        Dim profilesAreRelated As Boolean = False
        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "Select Count(*) from ProfileRelations where ProfileID = " + ProfileID1.ToString + " AND RelProfileID = " + ProfileID2.ToString
            ' Count(*) comes back through ExecuteScalarCommand as a number, and any count above
            ' zero means related.
            Dim count As Integer = dataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            If count > 0 Then
                profilesAreRelated = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try
        Return profilesAreRelated
    End Function

    ''' <summary>
    ''' True only for an existing profile with OrgInd = 1. An unknown id gives False both here and
    ''' in IsIndProfile, so the two checks are not opposites.
    ''' </summary>
    Public Function IsOrgProfile(ByVal ProfileID As Integer) As Boolean
        Dim orgProfile As Boolean = False
        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "Select Count(*) from Profile where ProfileID = " + ProfileID.ToString + " AND OrgInd = 1"
            Dim count As Integer = dataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            If count > 0 Then
                orgProfile = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try
        Return orgProfile
    End Function

    ''' <summary>
    ''' Same count-based test as IsOrgProfile, but for OrgInd = 0.
    ''' </summary>
    Public Function IsIndProfile(ByVal ProfileID As Integer) As Boolean
        Dim indProfile As Boolean = False
        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "Select Count(*) from Profile where ProfileID = " + ProfileID.ToString + " AND OrgInd = 0"
            Dim count As Integer = dataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            If count > 0 Then
                indProfile = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try
        Return indProfile
    End Function
    Public Function GetProfileTypeIdForProfile(ByVal ProfileId As Integer) As Integer
        Dim outInteger As Integer = 0
        ' An id of 0 or less returns 0 without opening a data layer.
        If ProfileId <= 0 Then Return 0

        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "SELECT ProfileTypeId from profile WHERE ProfileId = " & ProfileId
            outInteger = dataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try

        Return outInteger
    End Function

    ''' <summary>
    ''' Video counts as enabled unless a CGIGoCast row for the profile has Disabled set, so having
    ''' no row means enabled. An id of 0 or less also returns True without a query.
    ''' EnableCGIGoCastVideo deletes that row to switch back to the default.
    ''' </summary>
    Public Function CGIGoCastVideoEnabled(ByVal ProfileID As Integer) As Boolean
        Dim videoEnabled As Boolean = True
        If ProfileID <= 0 Then Return True

        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "SELECT Disabled from CGIGoCast WHERE ProfileID = " & ProfileID
            ' ExecuteScalarCommand is asked for a Boolean, and only a True value switches the
            ' result to disabled.
            Dim disabled As Boolean = dataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.BooleanType)
            If disabled = True Then
                videoEnabled = False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try

        Return videoEnabled
    End Function

    ''' <summary>
    ''' Enables video by deleting every CGIGoCast row for the profile. An id of 0 or less does
    ''' nothing.
    ''' </summary>
    Public Sub EnableCGIGoCastVideo(ByVal ProfileID As Integer,
                                        Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        If ProfileID <= 0 Then Return

        Dim dataLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "DELETE FROM CGIGoCast WHERE ProfileID = " & ProfileID
            ' When the caller passes a connection, the delete runs on it with the given
            ' transaction, so it commits or rolls back together with the caller's other work.
            ' Otherwise it runs on the data layer's own connection.
            If TransactionConnection IsNot Nothing Then
                dataLayer.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                dataLayer.ExecuteDeleteCommand(sql)
            End If


        Catch ex As Exception
            Throw ex
        Finally
            dataLayer.Dispose()
        End Try
    End Sub

End Class
