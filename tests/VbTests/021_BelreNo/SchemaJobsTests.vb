' Runs four manager jobs against the fixture's SQL Server database: saving a user for a profile,
' replacing an item's custom field values, inserting an event sign-up with attendees, and creating
' an ad order with its details. Each test seeds its rows with plain SQL through Scalar and reads
' new keys back with SCOPE_IDENTITY. It then calls the manager and checks what was written, either
' through Scalar or through the manager's own reads. The constructor points the application-wide
' connection string at the fixture's database and Dispose puts the old value back, so that shared
' setting changes only while an instance is alive.
Imports System.Data.SqlClient
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' Jobs of 021's managers that stopped on db/schema.sql (missing tables and columns, keys that the
    ''' managers read back but that were no IDENTITY), run against the SQL Server stand-in.
    ''' </summary>
    Public Class SchemaJobsTests
        Implements IClassFixture(Of SqlServerFixture), IDisposable

        ''' <summary>
        ''' The fixture's database. Scalar uses it, and so does any manager given it explicitly.
        ''' </summary>
        Private ReadOnly mstr_ConnectionString As String
        ''' <summary>
        ''' The application-wide connection string as it was before this instance; Dispose restores
        ''' it.
        ''' </summary>
        Private ReadOnly mstr_OldConnectionString As String

        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            ' The sign-up and ad order managers are built below without a connection string of
            ' their own, so their writes have to reach this database through the shared value for
            ' the checks to see them.
            WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        End Sub

        ''' <summary>
        ''' Opens a new connection for each statement. A batch ending in Select SCOPE_IDENTITY()
        ''' returns the new key as a decimal, which is why callers wrap it in CInt.
        ''' </summary>
        Private Function Scalar(sql As String) As Object
            Using cn As New SqlConnection(mstr_ConnectionString)
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    Return cmd.ExecuteScalar()
                End Using
            End Using
        End Function

        <Fact>
        Public Sub A_user_is_added_for_an_individual_profile()
            ' An individual profile (OrgInd 0); its new key becomes the user's ProfileId.
            Dim intProfileID As Integer = CInt(Scalar("Insert Into Profile (OrgInd, FirstName, LastName, ReportName, Email, Member, Inactive) Values (0, 'Ada', 'Byron', 'Byron, Ada', 'ada@example.org', 0, 0); Select SCOPE_IDENTITY()"))
            Dim objUser As New WelviNo.WC_User With {.UserName = "ada", .Pass = "secret", .Email = "ada@example.org", .FullName = "Ada Byron", .ProfileId = intProfileID}

            ' No corp database is configured, so the corp copy would go to this same database: it is
            ' the internal one, which the copy skips (the stand-in locks the whole database while
            ' Save's transaction is open, where SQL Server locks only the rows).
            Dim bolOldInternal As Boolean = WC_ApplicationManager.ApplicationInstance.Internal
            WC_ApplicationManager.ApplicationInstance.Internal = True
            ' Internal is shared by the whole application, so the Finally block restores it even
            ' if Save throws.
            Try
                Dim objManager As New WC_UserManager With {.ConnectionString = mstr_ConnectionString}
                objManager.Save(objUser)
            Finally
                WC_ApplicationManager.ApplicationInstance.Internal = bolOldInternal
            End Try

            ' Save writes the new key back into UserNum.
            Assert.True(objUser.UserNum > 0)
            Assert.Equal(intProfileID, CInt(Scalar("Select ProfileID From Users Where UserNum = " & objUser.UserNum)))
            Assert.Equal("ada@example.org", Scalar("Select Email From Users Where UserName = 'ada'"))
        End Sub

        <Fact>
        Public Sub An_items_custom_field_values_are_replaced_and_read_back_in_the_types_field_order()
            ' One item type and two custom fields, Author and Pages.
            Dim intType As Integer = CInt(Scalar("Insert Into eCom_ItemType (ECOM_ItemType) Values ('Books'); Select SCOPE_IDENTITY()"))
            Dim intAuthor As Integer = CInt(Scalar("Insert Into eCom_ItemTypeCustomField (Name, Searchable, ShowOnListPages, ShowOnDetailPage) Values ('Author', 1, 1, 1); Select SCOPE_IDENTITY()"))
            Dim intPages As Integer = CInt(Scalar("Insert Into eCom_ItemTypeCustomField (Name, Searchable, ShowOnListPages, ShowOnDetailPage) Values ('Pages', 0, 1, 1); Select SCOPE_IDENTITY()"))
            ' Pages is linked first with DisplayOrder 2 and Author second with 1. Insertion order
            ' and display order therefore disagree, and the read below must sort by DisplayOrder.
            Scalar("Insert Into eCom_ItemTypeItemTypeCustomField (ItemTypeCustomFieldID, ECOM_ItemTypeID, DisplayOrder) Values (" & intPages & ", " & intType & ", 2)")
            Scalar("Insert Into eCom_ItemTypeItemTypeCustomField (ItemTypeCustomFieldID, ECOM_ItemTypeID, DisplayOrder) Values (" & intAuthor & ", " & intType & ", 1)")

            Dim objManager As New WC_eCom_ItemTypeCustomFieldItemValueManager With {.ConnectionString = mstr_ConnectionString}
            ' Each of the two saves for item 77 passes only an Author value. The second must
            ' replace the first rather than add a row.
            For Each strAuthor As String In {"First author", "Second author"}
                objManager.DeleteCurrenteItemValuesAndInsertNewValues(77, New List(Of WelviNo.WC_eCom_ItemTypeCustomFieldItemValue) From {
                    New WelviNo.WC_eCom_ItemTypeCustomFieldItemValue With {.ItemTypeID = intType, .ItemTypeCustomFieldID = intAuthor, .Value = strAuthor}})
            Next

            ' All asks for every field of the type, whether or not it has a stored value.
            Dim lstValues = objManager.GeteCom_ItemTypeCustomFieldItemValuesForItemIDAndItemTypeID(77, intType, WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter.All)
            ' Fields come back in DisplayOrder, so Author is before Pages.
            Assert.Equal({"Author", "Pages"}, lstValues.Select(Function(v) v.CustomFieldName).ToArray())
            Assert.Equal("Second author", lstValues(0).Value)
            ' The stored value is read back with its own key.
            Assert.True(lstValues(0).ItemTypeCustomFieldValueID > 0)
            ' Pages has no stored value and comes back as an empty string, not Nothing.
            Assert.Equal("", lstValues(1).Value)
            ' Only one row remains for the item, so the first save's value was deleted.
            Assert.Equal(1, CInt(Scalar("Select Count(*) From eCom_ItemTypeCustomFieldItemValue Where ItemID = 77")))
        End Sub

        <Fact>
        Public Sub A_sign_up_with_attendees_writes_a_header_for_each_attendee()
            ' Quantity is 2, the same as the number of attendees added below.
            Dim intEventID As Integer = CInt(Scalar("Insert Into EventList (EventName) Values ('Gala'); Select SCOPE_IDENTITY()"))
            Dim objSignUp As New WelviNo.WC_EventSignUp With {.EventID = intEventID, .ProfileID = 5, .FName = "Ada", .LName = "Byron", .Email = "ada@example.org", .Quantity = 2}
            For Each strName As String In {"Ada", "Charles"}
                objSignUp.AttendeesForSignUp.Add(New WelviNo.WC_EventAttendee With {.FName = strName, .LName = "Guest", .ProfileID = 5})
            Next

            ' With SaveAttendees set, the test expects Insert to write the attendees as well as
            ' the sign-up.
            Dim objManager As New WC_EventSignUpManager With {.SaveAttendees = True}
            objManager.Insert(objSignUp)

            ' Insert writes the new keys back into the sign-up and into each attendee.
            Assert.True(objSignUp.EventSignUpID > 0)
            Dim lstHeaderIDs As New List(Of Integer)
            For Each objAttendee In objSignUp.AttendeesForSignUp
                Assert.True(objAttendee.AttendeeHeaderId > 0)
                lstHeaderIDs.Add(objAttendee.AttendeeHeaderId)
                ' Each header row holds its attendee's first name.
                Assert.Equal(objAttendee.FName, Scalar("Select FName From EventAttendeeHeader Where AttendeeHeaderId = " & objAttendee.AttendeeHeaderId))
                ' The attendee row for this sign-up and first name points at that same header.
                Assert.Equal(objAttendee.AttendeeHeaderId, CInt(Scalar("Select AttendeeHeaderId From EventAttendees Where EventSignUpID = " & objSignUp.EventSignUpID & " And FName = '" & objAttendee.FName & "'")))
            Next
            ' Two distinct header keys: each attendee has its own header and none is shared.
            Assert.Equal(2, lstHeaderIDs.Distinct().Count())
            ' Exactly two headers exist for the event, so Insert wrote no extra ones.
            Assert.Equal(2, CInt(Scalar("Select Count(*) From EventAttendeeHeader Where EventID = " & intEventID)))
        End Sub

        <Fact>
        Public Sub An_ad_order_is_created_with_its_details_pointing_at_it()
            ' Two detail lines: 2 at a rate of 50 and 1 at a rate of 25.
            Dim objOrder As New TeltaTia.WC_AdCampaignOrder With {.AdCampaignID = 3, .OrgName = "Acme Supply", .OrderDate = New Date(2026, 5, 1)}
            objOrder.OrderDetails.Add(New TeltaTia.WC_AdCampaignOrderDetails With {.Descr = "Banner", .Quantity = 2, .Rate = 50})
            objOrder.OrderDetails.Add(New TeltaTia.WC_AdCampaignOrderDetails With {.Descr = "Listing", .Quantity = 1, .Rate = 25})

            Dim objManager As New WC_AdCampaignOrderManager
            ' One call creates the order and its details and reports success.
            Assert.True(objManager.CreateOrdersAndDetailsRecords(New List(Of TeltaTia.WC_AdCampaignOrder) From {objOrder}))

            ' The order's new key is written back into OrderID.
            Assert.True(objOrder.OrderID > 0)
            ' Reading the order back by that key finds exactly one, with the same org name.
            Assert.Equal("Acme Supply", objManager.GetAdCampaignOrderList(New List(Of Integer) From {objOrder.OrderID}).Single().OrgName)
            Dim lstDetails = New WC_AdCampaignOrderDetailsManager().GetAdCampaignOrderDetailsListByOrderIDs(New List(Of Integer) From {objOrder.OrderID})
            ' The details are found by the order's key, which shows they point at it. Sorting the
            ' descriptions makes their stored order irrelevant.
            Assert.Equal({"Banner", "Listing"}, lstDetails.Select(Function(d) d.Descr).OrderBy(Function(d) d).ToArray())
        End Sub

    End Class

End Namespace
