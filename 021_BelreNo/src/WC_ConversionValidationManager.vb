' Runs a fixed set of SQL checks against one customer's database after a data conversion and
' collects what each check returns. BuildConversionValidations creates the checks, each pairing a
' label, a query and a group. GetValidationData looks up the customer's connection string and runs
' every check's query in list order over one shared connection. It stores each non-null column of
' each returned row in that check's Values. The same list object goes in and comes back, so
' callers see the results on the instances they built.
Imports WelviNo
''' <summary>
''' Keeps no state of its own; each call builds its own connection or list.
''' </summary>
Public Class WC_ConversionValidationManager
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' Fills each validation in place and returns the same list, so the ByRef parameter and the
    ''' return value refer to one object. Values is only appended to and never cleared, so running a
    ''' list that was already run adds a second set of pairs after the first.
    ''' </summary>
    Public Function GetValidationData(ByRef validations As List(Of WC_ConversionValidation), ByVal CustomerID As Integer) As List(Of WC_ConversionValidation)
        Dim appMgr As New WC_AppManager_CustomerManager
        Dim appCust As New WC_AppManager_Customer
        ' Only the first customer returned for the single requested ID is used, and its
        ' ConnectionString decides which database every query below runs against.
        appCust = appMgr.GetCustomerListByCustomerID(New List(Of Integer) From {CustomerID}).Item(0)

        ' The adapter serves only as a holder for one SqlCommand; nothing is filled through it,
        ' and it is disposed at the end.
        Dim qryAdapter As New SqlClient.SqlDataAdapter
        qryAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
        qryAdapter.SelectCommand.Connection = New SqlClient.SqlConnection(appCust.ConnectionString)

        For Each validation In validations
            ' The connection is opened on the first pass and then stays open, so all queries share
            ' one session instead of reconnecting for each check.
            If qryAdapter.SelectCommand.Connection.State = ConnectionState.Closed Then
                qryAdapter.SelectCommand.Connection.Open()
            End If
            ' Each check's SQL replaces the previous text on the same command object, so the
            ' queries run one at a time in list order.
            qryAdapter.SelectCommand.CommandText = validation.SQLText

            ' Without multiple active result sets, a connection carries only one open data reader
            ' at a time. The Close after the row loop must therefore run before the next
            ' ExecuteReader.
            Dim reader As SqlClient.SqlDataReader = qryAdapter.SelectCommand.ExecuteReader
            While (reader.Read())
                ' Rows and columns are flattened into one name-value sequence. For example, the
                ' orphaned AffPro check returning 3 rows adds 6 pairs in the order AffProID,
                ' ProfileID, AffProID, ProfileID, AffProID, ProfileID.
                For i As Integer = 0 To reader.FieldCount - 1
                    ' Null columns are skipped. A SUM over an empty table yields NULL, so that
                    ' check's Values gets no entry at all.
                    If (reader.IsDBNull(i) = False) Then
                        ' GetName supplies the column name or alias, so a query's AS clause
                        ' decides the name stored with the value.
                        validation.Values.Add(New WC_NameValue(reader.GetName(i), reader.GetValue(i)))
                    End If
                Next
            End While
            reader.Close()
        Next

        ' With an empty list the connection was never opened, and this step is skipped.
        If qryAdapter.SelectCommand.Connection.State <> ConnectionState.Closed Then
            qryAdapter.SelectCommand.Connection.Close()
        End If
        qryAdapter.Dispose()

        ' Returns the same list instance that was passed in, now with Values populated.
        Return validations
    End Function
    ''' <summary>
    ''' Builds 39 checks in a fixed order, and GetValidationData runs them in that order, so moving
    ''' an entry moves where its results appear. Count queries yield one number, the orphan queries
    ''' list key values row by row, and the total queries yield one formatted money string each.
    ''' </summary>
    Public Function BuildConversionValidations() As List(Of WC_ConversionValidation)
        Dim validations As New List(Of WC_ConversionValidation)

        ' Arguments are the label text, the SQL that GetValidationData executes as given, and the
        ' group the check is filed under.
        Dim v1 As New WC_ConversionValidation("Organizational Profiles with no AssignedTo", "select Count(*) From Profile where AssignedTo = 0 and OrgInd = 1", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v1)

        Dim v1a As New WC_ConversionValidation("Organizational Profiles with AssignedTo values", "select Count(*) from Profile where AssignedTo <> 0 and OrgInd = 1", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v1a)

        Dim v2 As New WC_ConversionValidation("Affiliation count", "select count(*) from Affiliation", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v2)

        Dim v3 As New WC_ConversionValidation("AffPro count", "select count(*) from AffPro", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v3)

        ' with(nolock) reads without taking shared locks, so the result can include rows from
        ' transactions that have not committed.
        Dim v4 As New WC_ConversionValidation("AffPro orphaned records", "select AffProID, ProfileID from AffPro with(nolock) where ProfileID not in (Select ProfileID from Profile with(nolock))", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v4)

        Dim v5 As New WC_ConversionValidation("AffPro records with ProfileID 0", "select count(*) from AffPro where ProfileID = 0", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v5)

        ' Returns one row per affiliation code that appears nowhere in AffPro, so several rows and
        ' pairs may come back for this single check.
        Dim v6 As New WC_ConversionValidation("Affiliations that are not assigned to any profiles", "select AffCode from Affiliation where AffCode not in (select distinct AffCode from AffPro)", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v6)

        Dim v7 As New WC_ConversionValidation("RevenueItems count", "select count(*) from RevenueItems", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v7)

        Dim v8 As New WC_ConversionValidation("Billing count", "select count(*) from billing", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v8)

        Dim v9 As New WC_ConversionValidation("Listing count", "select count(*) from listing", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v9)


        ' The order by keeps the returned IDs, and so the order of pairs in Values, the same
        ' between runs.
        Dim v10 As New WC_ConversionValidation("Orphaned listings. Listings without listing categories", "select ListingID from Listing where CategoryID not in (select categoryID from ListingCategory) order by ListingID", WC_ConversionValidation.ValidationGroup.Listings)
        validations.Add(v10)

        Dim v11 As New WC_ConversionValidation("ListingCategory count", "select count(*) from ListingCategory", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v11)

        Dim v12 As New WC_ConversionValidation("Orphaned listing categories. Listing categories without listings.", "select CategoryID from ListingCategory where CategoryID not in (select CategoryID from Listing) order by CategoryID", WC_ConversionValidation.ValidationGroup.Listings)
        validations.Add(v12)


        Dim v13 As New WC_ConversionValidation("Invoice count", "select count(*) from invoice", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v13)

        Dim v14 As New WC_ConversionValidation("InvoiceLineItem count", "select count(*) from InvoiceLineItem", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v14)

        Dim v15 As New WC_ConversionValidation("InvoiceLineItems with missing revenue items", "select distinct ItemNum from InvoiceLineItem where ItemNum not in (select distinct(ItemNum) from RevenueItems)", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v15)


        Dim v16 As New WC_ConversionValidation("InvoicePayment count", "select count(*) from InvoicePayments", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v16)

        Dim v17 As New WC_ConversionValidation("PaymentHeader count", "select count(*) from PaymentHeader", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v17)

        Dim v18 As New WC_ConversionValidation("Adjustments count", "select count(*) from Adjustments", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v18)


        Dim v19 As New WC_ConversionValidation("Organizational Profiles count", "select count(*) from profile where OrgInd = 1", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v19)

        Dim v20 As New WC_ConversionValidation("Individual Profiles count", "select count(*) from profile where OrgInd = 0", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v20)

        Dim v21 As New WC_ConversionValidation("Member profiles count", "select count(*) from profile where Member = 1", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v21)

        Dim v22 As New WC_ConversionValidation("Prospect count", "select count(*) from profile where prospect = 1", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v22)

        Dim v23 As New WC_ConversionValidation("Member profiles without matching billing records", "SELECT ProfileId, OrgName from Profile where OrgInd = 1 and Member = 1 and ProfileId not in (select ProfileId from Billing) order by OrgName, ProfileID", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v23)

        ' The inner join keeps only billing rows that have a profile. The member filter applies to
        ' the profile side, so billing rows of non-member profiles are not listed even with null
        ' anchor fields.
        Dim v24 As New WC_ConversionValidation("Billing records with null AnchorDay or AnchorMonth", "select p.ProfileId, p.OrgName from Billing b inner join Profile p on b.ProfileID = p.ProfileId where p.Member = 1 AND (b.AnchorMonth IS NULL OR b.AnchorDay IS NULL) order by p.OrgName, p.ProfileId", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v24)

        ' CONVERT style 1 on a money value inserts thousands separators and keeps two decimals, so
        ' a sum of 1234567.5 comes back as $1,234,567.50. The alias becomes the name stored in
        ' Values.
        Dim v25 As New WC_ConversionValidation("Invoice line items total amount", "SELECT '$' + CONVERT(VARCHAR(20), SUM(CAST(Amount AS MONEY)), 1) AS LineItemTotal from InvoiceLineItem", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v25)

        Dim v26 As New WC_ConversionValidation("Adjustments total amount", "SELECT '$' + CONVERT(VARCHAR(20), SUM(CAST(AdjustmentAmount AS MONEY)), 1) AS AdjustmentsTotal from Adjustments", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v26)


        Dim v27 As New WC_ConversionValidation("Payments total amount", "SELECT '$' + CONVERT(VARCHAR(20), SUM(CAST(Amount AS MONEY)), 1) AS total_payments from PaymentHeader", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v27)

        Dim v28 As New WC_ConversionValidation("Invoices without line items", "select InvoiceNum From Invoice where InvoiceNum not in (SELECT DISTINCT InvoiceNum FROM dbo.InvoiceLineItem) order by InvoiceNum", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v28)

        Dim v29 As New WC_ConversionValidation("Payment headers without matching invoice payments", "select PaymentHeaderID from PaymentHeader where PaymentHeaderID not in (select PaymentHeaderID from InvoicePayments) order by PaymentHeaderID", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v29)

        Dim v30 As New WC_ConversionValidation("Invoice payment records without matching payment headers", "select PaymentID from InvoicePayments where PaymentHeaderID not in (select PaymentHeaderID from PaymentHeader) order by PaymentID", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v30)

        Dim v31 As New WC_ConversionValidation("Invoice payment records without matching invoices", "select PaymentID From InvoicePayments where InvoiceNumber not in (select InvoiceNum from Invoice) order by PaymentID", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v31)

        Dim v32 As New WC_ConversionValidation("Invoice payment records without matching invoice line items", "select PaymentID From InvoicePayments where InvoiceLineItemID not in (select InvoiceLineItemID from InvoiceLineItem) order by PaymentID", WC_ConversionValidation.ValidationGroup.Revenue)
        validations.Add(v32)

        Dim v33 As New WC_ConversionValidation("Members without member activity records", "select ProfileID from Member where ProfileID not in (Select ProfileID from MemberActivity) order by ProfileID", WC_ConversionValidation.ValidationGroup.Profiles)
        validations.Add(v33)

        ' Unlike the orphan checks in the other groups, the event checks return a count rather
        ' than the offending IDs.
        Dim v34 As New WC_ConversionValidation("Orphaned - EventSignUps with no matching event", "select count(*) from EventSignUps Where EventID not in (select EventID from EventList)", WC_ConversionValidation.ValidationGroup.Events)
        validations.Add(v34)

        Dim v35 As New WC_ConversionValidation("EventSignUps with orphaned ProfileID (no matching profile id)", "select count(*) from EventSignUps where ProfileID not in (select ProfileID from Profile)", WC_ConversionValidation.ValidationGroup.Events)
        validations.Add(v35)

        Dim v36 As New WC_ConversionValidation("Orphaned - EventAttendees with no matching event", "select COUNT(*) from EventAttendees where EventID not in (select EventID from EventList)", WC_ConversionValidation.ValidationGroup.Events)
        validations.Add(v36)

        Dim v37 As New WC_ConversionValidation("Warning - EventAttendees with no matching EventSignUp", "select count(*) from EventAttendees where EventSignUpID not in (select EventSignUpID from EventSignUps)", WC_ConversionValidation.ValidationGroup.Events)
        validations.Add(v37)

        Dim v38 As New WC_ConversionValidation("Orphaned - EventPrice (event details) with no matching event", "select count(*) from EventPrice where EventID not in (select EventID from EventList)", WC_ConversionValidation.ValidationGroup.Events)
        validations.Add(v38)

        Return validations
    End Function

End Class
