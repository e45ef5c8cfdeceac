' Converts source membership data, read over OLE DB, into typed destination tables bound for a SQL
' Server database. RunConversion first turns the "status code" settings into lists of codes, then
' calls a fixed chain of Add steps, then custom fields, parent/subsidiary mapping and target
' population. The events and invoices steps walk each source profile row and its REPR rows,
' filling shared typed tables. PopulateData decides whether those tables are written at once or
' handed to TableComplete listeners.
Imports Excel = Microsoft.Office.Interop.Excel
Imports WelviNo
Imports BraraLin.ConversionGateway
Imports BelreNo
Imports System.IO
Imports PrisaLin
Imports BraraLin
Imports System.Net.Mail
Imports Ionic.Zip
Imports Belbenix_Ext
Imports System.Math

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase

    Implements IWC_Conversion

#Region "   Private Variables"

    ''' <summary>
    ''' When True, AddEvents and AddInvoices write each finished table through its Populate method
    ''' and then clear and dispose it. When False, they raise TableComplete with each table and its
    ''' type instead.
    ''' </summary>
    Public Property PopulateData As Boolean

#End Region

    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            AddMessage("Running Conversion " & Name)

            For Each setting As WC_ConversionSetting In ConversionSettings
                ' ToLower makes the prefix match case-insensitive. Index 12 is the character right
                ' after "status code ", so "Status Code A" yields "A". A name shorter than 13
                ' characters throws here, and the outer Catch logs it.
                If setting.Name.ToLower.StartsWith("status code") Then
                    Dim code As String

                    code = setting.Name.Substring(12, 1)

                    Dim status As String = setting.Value.tolower.trim

                    ' The value is compared after lowercasing and trimming. Every value except
                    ' "none", including unrecognised ones, joins the general list. Only "member",
                    ' "prospect" and "other" also join a specific list.
                    If status <> "none" Then
                        mobj_ListStatusCodesToConvert.Add(code)
                    End If
                    If status = "member" Then
                        mobj_ListMemberStatusCodesToConvert.Add(code)
                    End If
                    If status = "prospect" Then
                        mobj_ListPropsectStatusCodesToConvert.Add(code)
                    End If
                    If status = "other" Then
                        mobj_ListOtherStatusCodesToConvert.Add(code)
                    End If

                End If
            Next

            ' Forces a full collection and waits for finalizers before the table-heavy steps
            ' start.
            GC.Collect()
            GC.WaitForPendingFinalizers()

            ' The steps run in this fixed order. The first exception skips every remaining step
            ' and goes to the Catch.
            BuildUSCCAffCodeType()


            AddUsers()
            AddListingCategory()
            AddMemberActivityType()
            AddListing()

            AddAccounts()

            AddPaymentTypes()

            AddRevenueItem()

            AddBilling()

            GC.Collect()

            AddREPR()

            AddProfiles()

            GC.Collect()

            AddCommittee()

            AddInvoices()

            GC.Collect()

            AddEvents()

            GC.Collect()

            AddEventSponsors()

            GC.Collect()

            AddJoinDropHistory()

            CreateCustomFields()

            MapParentSubsidiaryRelations()

            PopulateTargetDatabase()

            ' This message is only reached when every step completed without throwing.
            AddMessage("Conversion Completed:  " & Date.Now.ToString.trim, 0, 0, Date.Now, 0)

        Catch ex As Exception
            ' ex.ToString includes the stack trace. The exception is logged and not rethrown, so
            ' callers see no failure.
            AddErrorMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.trim, 0, 0, Date.Now, 0)
        Finally
            ' The Finally block runs on both success and failure, so these source tables are
            ' released either way.
            mobj_SourceTable_Profile.Dispose()
            mobj_SourceTable_ADDR.Dispose()
            mobj_SourceTable_ListServe.Dispose()
            mobj_SourceTable_URLA.Dispose()
            mobj_SourceTable_EMAI.Dispose()
            mobj_SourceTable_PHON.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing, and logs nothing, when the FoxPro folder does not exist. Otherwise it writes
    ''' name.prg from the embedded resource if the file is absent, turning each byte into the
    ''' character with the same code.
    ''' </summary>
    Private Sub CreateMissingResources()
        Dim fox_path As String = GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString

        If (Directory.Exists(fox_path)) Then
            If Not File.Exists(fox_path & "\name.prg") Then

                AddMessage("Could not find name.prg. Creating name.prg and adding to source data.")
                'Create missing resources
                Dim file As New System.IO.StreamWriter(fox_path & "\name.prg")
                Dim data As Byte() = My.Resources.name

                For Each b As Byte In data
                    file.Write(Convert.ToChar(b))
                Next

                file.Flush()
                file.Close()

            Else
                AddMessage("Found name.prg!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The connection is created but not opened, and no command text is set. Callers supply the
    ''' SQL, and Fill opens and closes the connection itself.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDb.OleDbDataAdapter

        Dim adpt As New OleDb.OleDbDataAdapter

        adpt.SelectCommand = New OleDb.OleDbCommand
        adpt.SelectCommand.Connection = New OleDb.OleDbConnection(SourceConnectionString)

        adpt.SelectCommand.CommandTimeout = 360

        Return adpt

    End Function

    ''' <summary>
    ''' The select and insert commands each get their own connection to the destination, and both
    ''' use a 360-second timeout.
    ''' </summary>
    Public Overridable Function GetDestDataAdapter() As SqlClient.SqlDataAdapter
        Dim adpt As New SqlClient.SqlDataAdapter

        adpt.SelectCommand = New SqlClient.SqlCommand
        adpt.SelectCommand.Connection = New SqlClient.SqlConnection(DestinationConnectionString)

        adpt.SelectCommand.CommandTimeout = 360

        adpt.InsertCommand = New SqlClient.SqlCommand
        adpt.InsertCommand.Connection = New SqlClient.SqlConnection(DestinationConnectionString)

        adpt.InsertCommand.CommandTimeout = 360

        Return adpt

    End Function

    ''' <summary>
    ''' Searches mobj_DestTable_Profile as it stands at call time. When no row matches,
    ''' FirstOrDefault returns 0. When several rows match, the first one wins.
    ''' </summary>
    Public Overridable Function GetProfileIDFromRepID(ByVal rep_id As Integer) As Integer
        Return (From profile As dsProfile.ProfileRow In mobj_DestTable_Profile _
            Where profile.RepId = rep_id _
            Select profile.ProfileId).FirstOrDefault
    End Function

#Region "  Events "

    ''' <summary>
    ''' AddEventList fills the pricing and attendee list tables first, so per-profile history can
    ''' use them.
    ''' </summary>
    Public Overridable Sub AddEvents()

        Dim tempTable As New DataTable
        Dim eventSignUp As New dsEventSignUps.EventSignUpsDataTable
        Dim eventPriceTable As New dsEventAttendees.EventAttendeesDataTable
        Dim eventPricing As New dsEventPrice.EventPriceDataTable
        Dim eventAttendeeList As New DataTable
        Dim eventSignupList As New DataTable

        AddEventList(eventPricing, eventAttendeeList)

        Dim today As Date = Date.Now
        Dim cnt2 As Integer = 0
        For Each sourceRow In mobj_SourceTable_Profile.Rows
            If sourceRow.Item("name").ToString.Trim <> "" Then
                Dim rep_id As Integer = sourceRow.Item("id")

                ' Matches REPR rows on rep_id equal to the profile id, scanning the whole REPR
                ' table once per profile. IIf evaluates both branches, then swaps in
                ' mint_WebUsersDestID for the web-users source id. For example, if that source id
                ' is 5 and the destination id is 900, profile 5 is passed as 900.
                For Each repRow In From row2 In mobj_SourceTable_REPR.Rows Let row As DataRow = row2 Where CType(row("rep_id"), Integer) = rep_id Select row
                    AddEventHistory(CInt(repRow.Item("rep_id")), CInt(IIf(sourceRow.Item("id") = mint_WebUsersSourceID, mint_WebUsersDestID, sourceRow.Item("id"))), eventSignUp, tempTable, eventPriceTable, eventSignupList, eventPricing)
                Next
            End If
            cnt2 += 1

        Next

        ' Anonymous history is added only after all profile-linked history, into the same three
        ' tables.
        AddEventHistoryAnonymous(eventSignUp, eventPriceTable, eventPricing)

        ' The tables are written in this order: sign-ups, attendees, pricing. The attendees call
        ' passes False as its third argument, where the other two pass True.
        If PopulateData Then
            PopulateEventSignUpsTable(eventSignUp, True, True, Nothing)
            eventSignUp.Clear()
            eventSignUp.Dispose()

            PopulateEventAttendeesTable(eventPriceTable, True, False, Nothing)
            eventPriceTable.Clear()
            eventPriceTable.Dispose()

            PopulateEventPriceTable(eventPricing, True, True, Nothing)
            eventPricing.Clear()
            eventPricing.Dispose()
        Else

            ' The tables are left undisposed here so handlers can still use them.
            RaiseEvent TableComplete(eventSignUp, GetType(dsEventSignUps.EventSignUpsDataTable))
            RaiseEvent TableComplete(eventPriceTable, GetType(dsEventAttendees.EventAttendeesDataTable))
            RaiseEvent TableComplete(eventPricing, GetType(dsEventPrice.EventPriceDataTable))
        End If
    End Sub
#End Region

#Region "   Invoice Stuff   "

    ''' <summary>
    ''' Collects invoices, line items, payments and payment headers for all profiles into shared
    ''' tables before any of them is written.
    ''' </summary>
    Public Overridable Sub AddInvoices()
        Dim tempTable As New DataTable
        Dim tempTable2 As New DataTable
        Dim paymentNameTable As New DataTable
        Dim invAmounts As New DataTable
        'Create the destination Tables
        Dim destTableInvoice As New dsInvoice.InvoiceDataTable
        Dim destTableInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim destTableInvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim destTablePaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable

        Dim today As Date = Date.Now

        Dim cnt As Integer = 0
        For Each sourceRow In mobj_SourceTable_Profile.Rows

            cnt += 1

            Dim rep_id As Integer = sourceRow.Item("id")
            ' Unlike AddEvents, this matches REPR rows on their "id" column rather than rep_id.
            For Each repRow In From row2 In mobj_SourceTable_REPR.Rows Let row As DataRow = row2 Where CInt(row("id")) = rep_id Select row

                ' IFNull turns a DBNull rep_id into 0, which skips the row. Because And is not
                ' short-circuit, both conditions are always evaluated.
                If sourceRow.Item("name").ToString.Trim <> "" And ConversionGateway.IFNull(repRow.Item("rep_id"), 0) > 0 Then
                    If mbol_ConvertTransactions Then
                        ' The rep's transactions are added with profile id 0 and the rep id set.
                        AddTransactions(0, CInt(repRow.Item("rep_id")), tempTable, tempTable2, destTableInvoice, destTableInvoiceLineItem, paymentNameTable, _
                                        destTableInvoicePayments, invAmounts, destTablePaymentHeader)
                    End If

                End If
            Next

            If sourceRow.Item("name").ToString.Trim <> "" Then
                If mbol_ConvertTransactions Then
                    ' The profile's own transactions are added with its id and rep id 0, after its
                    ' reps' transactions.
                    AddTransactions(CInt(sourceRow.Item("id")), 0, tempTable, tempTable2, destTableInvoice, destTableInvoiceLineItem, paymentNameTable, _
                                    destTableInvoicePayments, invAmounts, destTablePaymentHeader)
                End If
            End If
        Next

        ' Runs once over all collected line items, before they are written or handed off.
        UpdateServicePeriods(destTableInvoiceLineItem)

        If PopulateData Then
            PopulateInvoiceTable(destTableInvoice, True, True, Nothing)

            destTableInvoice.Clear()
            destTableInvoice.Dispose()

            PopulateInvoiceLineItemTable(destTableInvoiceLineItem, True, True, Nothing)

            destTableInvoiceLineItem.Clear()
            destTableInvoiceLineItem.Dispose()

            PopulateInvoicePaymentsTable(destTableInvoicePayments, True, True, Nothing)

            destTableInvoicePayments.Clear()
            destTableInvoicePayments.Dispose()

            PopulatePaymentHeaderTable(destTablePaymentHeader, True, True, Nothing)

            destTablePaymentHeader.Clear()
            destTablePaymentHeader.Dispose()

            ' This lookup is released only in the PopulateData branch.
            mobj_PaymentNameByTranID.Clear()
            mobj_PaymentNameByTranID.Dispose()
        Else
            RaiseEvent TableComplete(destTableInvoice, GetType(dsInvoice.InvoiceDataTable))
            RaiseEvent TableComplete(destTableInvoiceLineItem, GetType(dsInvoiceLineItem.InvoiceLineItemDataTable))
            RaiseEvent TableComplete(destTableInvoicePayments, GetType(dsInvoicePayments.InvoicePaymentsDataTable))
            RaiseEvent TableComplete(destTablePaymentHeader, GetType(dsPaymentHeader.PaymentHeaderDataTable))
        End If
        GC.Collect()
    End Sub

#End Region

End Class
