' Converts source profile and repr rows into destination event, invoice and core tables, then
' either writes them through ConversionGateway or hands them to listeners through TableComplete,
' depending on PopulateData. AddREPR loads mobj_SourceTable_REPR, which AddEvents and AddInvoices
' then query for each row of mobj_SourceTable_Profile, so it has to run before them. All of these
' methods share the class's mobj_SourceTable_* and mobj_DestTable_* fields. When PopulateData is
' true, PopulateTargetDatabase clears the destination tables as it writes them, so
' GetProfileIDFromRepID returns 0 for every rep after that point.
Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase



    ''' <summary>
    ''' Scans every destination profile row, cast to ProfileRow, and returns the ProfileId of the
    ''' first row that GetProfileIDPart accepts for rep_id; FirstOrDefault yields 0 when nothing
    ''' matches or the table is empty, so callers cannot tell a missing profile from an ID of 0.
    ''' </summary>
    Public Overridable Function GetProfileIDFromRepID(rep_id As Integer) As Integer

        Return mobj_DestTable_Profile.AsEnumerable().Select(Function(profile) DirectCast(profile, dsProfile.ProfileRow)).Where(Function(profile) GetProfileIDPart(profile, rep_id)).Select(Function(profile) profile.ProfileId).FirstOrDefault


    End Function


    Public Overridable Sub AddEvents()

        ' The template and events tables are untyped working tables that AddEventHistory receives
        ' on every call, so state built for one profile carries over to the later ones.
        Dim ldtt_EventTemplate As New DataTable
        Dim ldt_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim ldt_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
        Dim ldt_EventCost As New dsEventPrice.EventPriceDataTable
        Dim ldtt_EventList As New DataTable
        Dim ltt_Events As New DataTable
        Dim ldr_Source As DataRow
        Dim ldt_Start As DateTime
        'Create the event list
        AddEventList(ldt_EventCost, ldtt_EventList)
        ldt_Start = System.DateTime.Now
        'Add event history
        Dim lint_Count As Integer = 0
        For Each loRow In mobj_SourceTable_Profile.Rows

            ' Profiles whose name is blank or whitespace get no event history, even if repr rows
            ' point at them.
            If Not String.IsNullOrWhiteSpace(loRow.Item("name")) Then


                Dim llng_WC_Users_ID As Integer = loRow.Item("id")





                ' The query is deferred and re-scans all repr rows for each profile, so the work
                ' grows as profiles times repr rows; RepRWhere alone decides which repr rows
                ' belong to this profile.
                Dim lquery_REPRRows = From row In mobj_SourceTable_REPR.Rows Let lrow = DirectCast(row, DataRow) Where RepRWhere(lrow, llng_WC_Users_ID) Select (lrow)
                For Each ldr_Source In lquery_REPRRows


                    ' Only the profile whose id equals mint_WebUsersSourceID is remapped; for
                    ' example, with a source ID of 5 and a destination ID of 1, profile 5's
                    ' history is filed under 1 while profile 6 stays under 6. IIf evaluates both
                    ' branches before choosing.
                    AddEventHistory(ldr_Source("rep_id"), IIf(loRow.Item("id") = mint_WebUsersSourceID, mint_WebUsersDestID, loRow.Item("id")), ldt_EventSignUps, ldtt_EventTemplate, ldt_EventAttendees, ltt_Events, ldt_EventCost)


                Next


            End If


            lint_Count += 1
        Next

        ' Anonymous history is appended after all profile history and before the write, so it
        ' lands in the same three tables.
        AddEventHistoryAnonymous(ldt_EventSignUps, ldt_EventAttendees, ldt_EventCost)

        ' In the write branch each table is cleared and disposed right after its write, so nothing
        ' can use it afterwards; in the other branch listeners get the tables with all their rows
        ' intact.
        If PopulateData Then
            'Write to the database
            ConversionGateway.PopulateEventSignUpsTable(ldt_EventSignUps, True, True, Nothing)
            ldt_EventSignUps.Clear()
            ldt_EventSignUps.Dispose()
            ConversionGateway.PopulateEventAttendeesTable(ldt_EventAttendees, True, False, Nothing)
            ldt_EventAttendees.Clear()
            ldt_EventAttendees.Dispose()
            ConversionGateway.PopulateEventPriceTable(ldt_EventCost, True, True, Nothing)
            ldt_EventCost.Clear()
            ldt_EventCost.Dispose()
        Else
            RaiseEvent TableComplete(ldt_EventSignUps, GetType(dsEventSignUps.EventSignUpsDataTable))
            RaiseEvent TableComplete(ldt_EventAttendees, GetType(dsEventAttendees.EventAttendeesDataTable))
            RaiseEvent TableComplete(ldt_EventCost, GetType(dsEventPrice.EventPriceDataTable))
        End If


    End Sub
    Public Overridable Sub AddInvoices()

        Dim ldtt_EventTemplate As New DataTable
        Dim ldtt_EventList As New DataTable
        Dim ldtt_EventListing As New DataTable
        Dim ltt_Events As New DataTable
        Dim ldt_Invoice As New dsInvoice.InvoiceDataTable
        Dim ldt_LineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim ldt_Payments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim ldt_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim ldr_Source As DataRow
        Dim ldt_Start As DateTime
        ldt_Start = System.DateTime.Now
        Dim lint_Count As Integer = 0

        ' Here the repr rows are fetched before the name test, and the test is repeated inside the
        ' loop, so repr rows of blank-named profiles are enumerated but never converted; matching
        ' uses RepRWhere1, not RepRWhere.
        For Each loRow In mobj_SourceTable_Profile.Rows
            Dim llng_WC_Users_ID As Integer = loRow.Item("id")
            Dim lquery_REPRRows = From row In mobj_SourceTable_REPR.Rows Let lrow = DirectCast(row, DataRow) Where RepRWhere1(lrow, llng_WC_Users_ID) Select (lrow)
            For Each ldr_Source In lquery_REPRRows


                ' IFNull turns a null rep_id into 0, so reps with a null, zero or negative id are
                ' skipped. mbol_ConvertTransactions switches off transaction conversion entirely.
                If Not String.IsNullOrWhiteSpace(loRow.Item("name")) And ConversionGateway.IFNull(ldr_Source("rep_id"), 0) > 0 AndAlso mbol_ConvertTransactions Then
                    'Add this rep's transactions as if they belong to the provider account
                    AddTransactions(0, ldr_Source("rep_id"), ldtt_EventTemplate, ldtt_EventList, ldt_Invoice, ldt_LineItem, ldtt_EventListing, ldt_Payments, ltt_Events, ldt_PaymentHeader)


                End If

            Next
            ' Each named profile thus gets one AddTransactions call for itself plus one for each
            ' matching rep with a positive id, all filling the same shared tables.
            If Not String.IsNullOrWhiteSpace(loRow.Item("name")) AndAlso mbol_ConvertTransactions Then

                'Add records as if they belonged to the profile
                AddTransactions(loRow.Item("id"), 0, ldtt_EventTemplate, ldtt_EventList, ldt_Invoice, ldt_LineItem, ldtt_EventListing, ldt_Payments, ltt_Events, ldt_PaymentHeader)
            End If
            lint_Count += 1
        Next
        ' Service periods are adjusted once over every collected line item, after all profiles and
        ' before the tables are written or handed off.
        UpdateServicePeriods(ldt_LineItem)
        If PopulateData Then
            'Write to the database
            ConversionGateway.PopulateInvoiceTable(ldt_Invoice, True, True, Nothing)
            ldt_Invoice.Clear()
            ldt_Invoice.Dispose()

            ConversionGateway.PopulateInvoiceLineItemTable(ldt_LineItem, True, True, Nothing)
            ldt_LineItem.Clear()
            ldt_LineItem.Dispose()
            ConversionGateway.PopulateInvoicePaymentsTable(ldt_Payments, True, True, Nothing)
            ldt_Payments.Clear()
            ldt_Payments.Dispose()
            ConversionGateway.PopulatePaymentHeaderTable(ldt_PaymentHeader, True, True, Nothing)
            ldt_PaymentHeader.Clear()
            ldt_PaymentHeader.Dispose()
            ' The payment-name lookup is released only after the payments are written; in the
            ' event branch it is kept.
            mobj_PaymentNameByTranID.Clear()
            mobj_PaymentNameByTranID.Dispose()



        Else
            RaiseEvent TableComplete(ldt_Invoice, GetType(dsInvoice.InvoiceDataTable))
            RaiseEvent TableComplete(ldt_LineItem, GetType(dsInvoiceLineItem.InvoiceLineItemDataTable))
            RaiseEvent TableComplete(ldt_Payments, GetType(dsInvoicePayments.InvoicePaymentsDataTable))
            RaiseEvent TableComplete(ldt_PaymentHeader, GetType(dsPaymentHeader.PaymentHeaderDataTable))
        End If
        ' Forces a collection after the large per-run tables have been let go.
        GC.Collect()

    End Sub
    Public Overridable Sub PopulateTargetDatabase()
        GC.Collect()

        ' The total counts rows in eleven destination tables and is the denominator for AddMessage
        ' progress; lint_Rows is the numerator, raised after each write.
        Dim lint_TableRows As Integer = mobj_DestTable_Users.Rows.Count

        lint_TableRows += mobj_DestTable_Profile.Rows.Count
        lint_TableRows += mobj_DestTable_Affiliation.Rows.Count
        lint_TableRows += mobj_DestTable_ProfileAddress.Rows.Count
        lint_TableRows += mobj_DestTable_ListingCategory.Rows.Count
        lint_TableRows += mobj_DestTable_RevenueItem.Rows.Count

        lint_TableRows += mobj_DestTable_CustomFields.Rows.Count
        lint_TableRows += mobj_DestTable_ProfileCustomFields.Rows.Count
        lint_TableRows += mobj_DestTable_ProfileNotes.Rows.Count
        lint_TableRows += mobj_DestTable_AffPro.Rows.Count
        lint_TableRows += mobj_DestTable_Accounts.Rows.Count

        Dim lint_Rows As Integer = 0
        Dim ldt_Start As DateTime = System.DateTime.Now
        If PopulateData Then


            ' Existing AffPro records are cleared before the AffPro table is written, and that
            ' write comes ahead of all the others.
            AddMessage("Clearing AffPro records", 0)
            ConversionGateway.ClearAllAffProRecords(Nothing)
            AddMessage("Populating AffPro table", lint_TableRows, lint_Rows, ldt_Start, 75)
            ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            ' The row count must be read before Clear, which empties the table; reversing the two
            ' would add 0 to the progress count.
            lint_Rows += mobj_DestTable_AffPro.Rows.Count
            mobj_DestTable_AffPro.Clear()
            mobj_DestTable_AffPro.Dispose()

            'Populate the users table
            AddMessage("Populating users", lint_TableRows, lint_Rows, ldt_Start, 75)
            ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
            lint_Rows += mobj_DestTable_Users.Rows.Count
            mobj_DestTable_Users.Clear()
            mobj_DestTable_Users.Dispose()
            AddMessage("Populating profile table", lint_TableRows, lint_Rows, ldt_Start, 80)
            ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            lint_Rows += mobj_DestTable_Profile.Rows.Count
            mobj_DestTable_Profile.Clear()
            mobj_DestTable_Profile.Dispose()
            AddMessage("Populating profile notes table", lint_TableRows, lint_Rows, ldt_Start, 82)
            ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            lint_Rows += mobj_DestTable_ProfileNotes.Rows.Count
            mobj_DestTable_ProfileNotes.Clear()
            mobj_DestTable_ProfileNotes.Dispose()
            AddMessage("Populating custom fields", lint_TableRows, lint_Rows, ldt_Start, 84)
            ConversionGateway.PopulateCustomFieldsTable(mobj_DestTable_CustomFields, True, True, Nothing)
            lint_Rows += mobj_DestTable_CustomFields.Rows.Count
            mobj_DestTable_CustomFields.Clear()
            mobj_DestTable_CustomFields.Dispose()

            AddMessage("Populating profile custom fields", lint_TableRows, lint_Rows, ldt_Start, 84)
            ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            lint_Rows += mobj_DestTable_ProfileCustomFields.Rows.Count
            mobj_DestTable_ProfileCustomFields.Clear()
            mobj_DestTable_ProfileCustomFields.Dispose()

            AddMessage("Populating affiliations", lint_TableRows, lint_Rows, ldt_Start, 85)
            ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            lint_Rows += mobj_DestTable_Affiliation.Rows.Count
            mobj_DestTable_Affiliation.Clear()
            mobj_DestTable_Affiliation.Dispose()

            AddMessage("Populating profile address table", lint_TableRows, lint_Rows, ldt_Start, 90)


            ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            lint_Rows += mobj_DestTable_ProfileAddress.Rows.Count
            mobj_DestTable_ProfileAddress.Clear()
            mobj_DestTable_ProfileAddress.Dispose()

            AddMessage("Populating listing categories", lint_TableRows, lint_Rows, ldt_Start, 95)
            ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
            ' Same pattern as the other tables: count the rows first, then clear.
            lint_Rows += mobj_DestTable_ListingCategory.Rows.Count
            mobj_DestTable_ListingCategory.Clear()

            AddMessage("Populating revenue items", lint_TableRows, lint_Rows, ldt_Start, 100)
            ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
            lint_Rows += mobj_DestTable_RevenueItem.Rows.Count
            mobj_DestTable_RevenueItem.Clear()
            mobj_DestTable_RevenueItem.Dispose()

            AddMessage("Populating accounts", lint_TableRows, lint_Rows, ldt_Start, 100)
            ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)
            lint_Rows += mobj_DestTable_Accounts.Rows.Count
            mobj_DestTable_Accounts.Clear()
            mobj_DestTable_Accounts.Dispose()
            GC.Collect()

            'Delete any records that aren't associated with a profile
            AddMessage("Deleting orphaned listings", 25)
            DeleteListingWithoutProfile()
            AddMessage("Deleting orphaned billing records", 67)
            DeleteBillingWithoutProfile()
            AddMessage("Deleting orphaned affpro records", 100)
            DeleteAffProWithoutProfile()

        Else
            ' Without writing, every table goes to listeners still full, including PaymentTypes,
            ' which the write branch neither counts nor writes.
            RaiseEvent TableComplete(mobj_DestTable_AffPro, GetType(DsAffPro.AffProDataTable))
            RaiseEvent TableComplete(mobj_DestTable_Users, GetType(DsUsers.UsersDataTable))
            RaiseEvent TableComplete(mobj_DestTable_Profile, GetType(dsProfile.ProfileDataTable))
            RaiseEvent TableComplete(mobj_DestTable_ProfileNotes, GetType(dsProfileNotes.ProfileNotesDataTable))
            RaiseEvent TableComplete(mobj_DestTable_ProfileCustomFields, GetType(dsProfileCustomFields.ProfileCustomFieldsDataTable))
            RaiseEvent TableComplete(mobj_DestTable_Affiliation, GetType(dsAffiliation1.AffiliationDataTable))
            RaiseEvent TableComplete(mobj_DestTable_ProfileAddress, GetType(dsProfileAddress.ProfileAddressDataTable))
            RaiseEvent TableComplete(mobj_DestTable_ListingCategory, GetType(dsListingCategory.ListingCategoryDataTable))
            RaiseEvent TableComplete(mobj_DestTable_RevenueItem, GetType(DsRevenueItems.RevenueItemsDataTable))
            RaiseEvent TableComplete(mobj_DestTable_Accounts, GetType(dsAccounts1.AccountsDataTable))
            RaiseEvent TableComplete(mobj_DestTable_PaymentTypes, GetType(dsPaymentTypes.PaymentTypesDataTable))
        End If

    End Sub

    Public Overridable Sub AddREPR()


        ' The adapter comes from GetSourceDataAdapter, has its select text replaced, and is
        ' disposed after Fill, while mobj_SourceTable_REPR keeps the loaded rows.
        Dim ldat_SourceTable As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        mobj_SourceTable_REPR.TableName = "repr"
        ldat_SourceTable.SelectCommand.CommandText = "select * from repr"
        ' Fill appends to rows already in the table, so calling AddREPR twice on a table without a
        ' primary key leaves each repr row in it twice.
        ldat_SourceTable.Fill(mobj_SourceTable_REPR)
        ldat_SourceTable.Dispose()


    End Sub


End Class
