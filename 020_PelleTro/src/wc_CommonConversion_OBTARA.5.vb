Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Imports BelreNo
Imports BelreNo.WC_Constants
Imports BelreNo.WC_Enums

Imports WelviNo
Imports WelviNo.dsListing
Imports WelviNo.dsListingCategory
Imports WelviNo.dsListingSubcategory
Imports WelviNo.dsPhone
Imports WelviNo.dsProfile
Imports WelviNo.dsProfileSecondary
Imports WelviNo.dsStatisticData
Imports WelviNo.dsProfileCustomField
Imports WelviNo.dsBillingPayer
Imports WelviNo.dsBilling
Imports WelviNo.dsProfileAddress
Imports WelviNo.dsBillingTransaction
Imports WelviNo.dsBillingTransactionItem
Imports WelviNo.dsPublication
Imports WelviNo.dsDisplayIcon
Imports WelviNo.dsProduct
Imports WelviNo.dsUser
Imports WelviNo.dsCategoryRate
Imports WelviNo.dsBillingOverride
Imports WelviNo.dsBillingDetail
Imports WelviNo.dsBillingDiscrepancy

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase


    Public Overridable Sub AddListing()

        Dim objDestTable As New dsListing.ListingDataTable
        Dim objSourceTable As New DataTable
        Dim iProgress As Integer = 0
        Dim dtimeStartTime As DateTime
        Dim rowNew As dsListing.ListingRow
        Dim drSource As DataRow
        Dim intCategoryID As Integer
        Dim objTempTable As dsListing.ListingDataTable

        Me.AddMessage("Extracting listings")

        Try
            'TABLES IN SOURCE DATABASE FOR MEMBERS ARE DIRE and MEMB

            Dim oleDbDataAdapterRead As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            If TestMode Then
                ' In test mode the listed IDs are inserted directly into the SQL text, so
                ' TestModeIDs_CommaSeperatedStrings must already be a valid comma-separated
                ' list for an IN clause.
                oleDbDataAdapterRead.SelectCommand.CommandText = "select memb.addkeyword, dire.*, memb.busdesc from dire, memb where dire.id = memb.id and memb.id in(" & TestModeIDs_CommaSeperatedStrings & ") order by dire.id"
            Else
                oleDbDataAdapterRead.SelectCommand.CommandText = "select memb.addkeyword, dire.*, memb.busdesc from dire, memb where dire.id = memb.id order by dire.id"
            End If
            oleDbDataAdapterRead.Fill(objSourceTable)
            oleDbDataAdapterRead.Dispose()


            dtimeStartTime = DateTime.Now


            For Each drSource In objSourceTable.Rows
                Me.AddMessage("Extracting listings", objSourceTable.Rows.Count, iProgress, dtimeStartTime, 5)
                ' Val returns 0 for text that is not numeric, so rows whose id is non-numeric,
                ' zero or negative are skipped, as are rows with a blank category.
                If Val(drSource("id").ToString.Trim) > 0 And drSource("category").ToString.Trim <> "" Then

                    rowNew = objDestTable.NewListingRow
                    rowNew.ProfileID = drSource("id")
                    rowNew.ListingID = drSource("dire_id")

                    ' GetCategoryID returns 0 when no category name matches, so an unknown
                    ' category still produces a listing, with CategoryID 0.
                    rowNew.CategoryID = Me.GetCategoryID(drSource.Item("category").ToString.Trim())
                    rowNew.SubCategoryID = Nothing
                    rowNew.Descr = drSource("busdesc")

                    'not used at OBTARA
                    rowNew.ListingPrefix = "ZZ"
                    rowNew.Expires = False
                    'It was agreed to set each profile ID to its original state, separately. Eliminating merging at this
                    'query and importing the data as it exists in the MS Access database.


                    rowNew.WebListing = True
                    rowNew.PrintListing = True
                    rowNew.Active = True
                    rowNew.Directions = drSource("directions")
                    'not used at OBTARA
                    rowNew.DefaultAppearance = True
                    rowNew.OverrideProfileSettings = False
                    rowNew.OverrideSystemPreferences = False
                    rowNew.DateCreated = DateTime.Now
                    rowNew.DateChanged = DateTime.Now
                    rowNew.ChangedBy = "wc conversion"

                    ' keywords are stored in the MEMB table and the listing number is kept in the DIRE table.

                    If ConversionGateway.IFNull(drSource("addkeyword"), "").ToString().Trim() <> "" Then
                        rowNew.Keywords = drSource("addkeyword").ToString().Trim
                    End If

                    rowNew.ListingNotes = drSource("custom01").ToString.Trim
                    ' Only listings with dire_num below 2 carry the source primary_ flag. Any
                    ' later listing for the profile is never marked primary.
                    If drSource("dire_num") < 2 Then
                        rowNew.PrimaryListing = drSource("primary_")
                    Else
                        rowNew.PrimaryListing = False
                    End If

                    'eliminate duplicates
                    Dim temp As Integer = drSource("dire_id").ToString.Trim
                    ' Duplicates are detected by ListingID, so only the first row for each
                    ' dire_id is kept and later ones are dropped. Rows arrive ordered by
                    ' dire.id, so that order decides which row survives. Each check scans
                    ' every row added so far.
                    If objDestTable.Rows.Cast(Of dsListing.ListingRow).Where(Function(row) row.ListingID = temp).Select(Function(row) row).Count < 1 Then objDestTable.Rows.Add(rowNew)
                End If 'id >0 and category not blank
                iProgress += 1
            Next


        Catch ex As Exception
            ' Callers receive a plain Exception whose message carries the innermost
            ' exception's text. The original exception type is not preserved.
            Throw New Exception(ex.GetBaseException.ToString)
        Finally
            ' The source rows are released here even when extraction fails partway through.
            objSourceTable.Clear()
        End Try

        Me.AddMessage("Populating listings", 0)

        ' When PopulateData is set, the rows are written and the table is cleared. Otherwise
        ' the filled table is handed to TableComplete subscribers instead.
        If Me.PopulateData Then
            ConversionGateway.PopulateListingTable(objDestTable, True, True, Nothing)
            objDestTable.Clear()
        Else
            RaiseEvent TableComplete(objDestTable, GetType(dsListing.ListingDataTable))
        End If

    End Sub

    'GetCategoryID - Category table doesn't exist yet - will need to be created.  Category for listing comes from Category3 field.  These categories need to be converted into the Belbenix category table.  Category table is table that holds category name and id and type (there are three cateogry types from Amp Members - category 1, 2 & 3).
    Public Overridable Function GetCategoryID(ByVal strCategory As String) As Integer

        ' Matching is exact and case-sensitive against the trimmed stored name, and the first
        ' match wins. When nothing matches, the Integer keeps its default of 0.
        Dim iCounter As Integer
        Dim iCategoryID As Integer

        Try

            For iCounter = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
                If strCategory = mobj_DestTable_ListingCategory.Rows(iCounter).Item("category").ToString.Trim Then
                    iCategoryID = mobj_DestTable_ListingCategory.Rows(iCounter).Item("categoryid")
                    Exit For

                End If

            Next
            GetCategoryID = iCategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    Public Overridable Sub AddBilling()

        Me.AddMessage("Extracting billings")

        Dim objSourceTable As New DataTable
        Dim objDestTable As New dsBilling.BillingDataTable
        Dim dtimeStartTime As DateTime
        Dim drSource As DataRow

        Try

            Dim OleDbDataAdapterRead As System.Data.OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            ' Only dues above zero that have a matching member are read. Because moat is
            ' outer-joined, descript, gl_acct and glaccural can be null, which is why they
            ' pass through IFNull.
            OleDbDataAdapterRead.SelectCommand.CommandText = "select mact.canc_date, mact.stat_notes, memb.id, memb.bill_name, memb.status, mact.acctcode, mact.altaddr, mact.billadd_id, mact.no_bill, moat.descript, mact.ancr_date, mact.annualdues, mact.paid_asqm, mact.billmanual, mact.duesnotes, moat.gl_acct, moat.glaccural from mact left outer join moat on mact.acctcode = moat.acctcode left outer join memb on mact.id = memb.id where mact.annualdues > 0 and memb.id is not null order by mact.acctcode"
            OleDbDataAdapterRead.Fill(objSourceTable)
            OleDbDataAdapterRead.Dispose()
            dtimeStartTime = DateTime.Now
            Dim rowNew As dsBilling.BillingRow
            Dim iProgress As Integer = 0
            For Each drSource In objSourceTable.Rows
                ' Rows with a blank account code are skipped but still count toward progress.
                If drSource("acctcode").ToString.Trim <> "" Then
                    rowNew = objDestTable.NewBillingRow
                    rowNew.ProfileID = drSource("id")
                    ' Billing is anchored to the first of the month and year taken from
                    ' ancr_date, whatever day the source records.
                    rowNew.AnchorMonth = CDate(drSource("ancr_date")).Month
                    rowNew.AnchorDay = 1
                    rowNew.StartingYear = CDate(drSource("ancr_date")).Year


                    rowNew.RevenueItem = drSource("acctcode")

                    '(OBTARA doesn't fall into any of the factoring exceptions)
                    'RevenueItem – If there are no factoring exceptions, the match will come from the Accounts Receivable table (mact) field – Accreditation.  This should match the revenue category in Belbenix and the revenue item in Belbenix will constructed from Revenue Category, Member Type and Member Category.  More details later.(a revenue item in Belbenix has more elements than the revenue item from Amp Members).    
                    'Item Number – this will come from the Revenue Category table from Amp Member System.  It is a fixed number that will be added with the resting year to create an item number.  Example there is a field in Revenue Category table (Quarter type) and a field 2004. Belbenix requires the item number to go like this 20041 (this is revenue item 2004 get 1 because quarterly pay the fixed number is “1” if the pay cycle is yearly the item number is 2004 get 5.
                    rowNew.ItemNum = GetRevenueItemNum(ConversionGateway.IFNull(drSource("acctcode"), ""), ConversionGateway.IFNull(drSource("gl_acct"), ""), ConversionGateway.IFNull(drSource("glaccural"), ""))


                    rowNew.Quantity = 1
                    rowNew.BillManually = drSource("billmanual")
                    rowNew.InvoiceSeparately = True
                    rowNew.Attention = ConversionGateway.IFNull(drSource("bill_name"), "")
                    rowNew.YearlyAmount = drSource("annualdues")
                    ' The per-cycle amount is rounded to cents, so the cycles may not add back
                    ' to the yearly amount. For example, 1000 monthly gives 83.33, and twelve
                    ' of those make 999.96.
                    Select Case drSource("paid_asqm").ToString.Trim.ToUpper
                        Case "S"
                            rowNew.BillingCycle = "Every 6 Months"
                            rowNew.AmountPerCycle = Math.Round(rowNew.YearlyAmount / 2, 2)
                        Case "Q"
                            rowNew.BillingCycle = "Every 3 Months"
                            rowNew.AmountPerCycle = Math.Round(rowNew.YearlyAmount / 4, 2)
                        Case "M"
                            rowNew.BillingCycle = "Every Month"
                            rowNew.AmountPerCycle = Math.Round(rowNew.YearlyAmount / 12, 2)
                        ' Any other code, including a blank one, bills once a year for the
                        ' full amount.
                        Case Else
                            'changed to look like member table. 
                            rowNew.BillingCycle = "Every 12 Months"
                            rowNew.AmountPerCycle = rowNew.YearlyAmount
                    End Select

                    ' With Quantity fixed at 1, each invoice line totals exactly one cycle's
                    ' amount.
                    rowNew.UnitPrice = rowNew.AmountPerCycle


                    rowNew.DateCreated = DateTime.Now
                    rowNew.DateChanged = DateTime.Now
                    rowNew.Descr = ConversionGateway.IFNull(drSource("descript"), "").ToString.Trim

                    ' An alternate billing address is mapped only when billadd_id is positive
                    ' and altaddr is set. Once any row does this, the flag is set and is never
                    ' reset here.
                    If drSource("billadd_id").ToString.Trim > 0 And drSource("altaddr") = True Then
                        MapAddress("Billing", drSource("billadd_id").ToString.Trim, rowNew.ProfileID.ToString)
                        mbol_BillingAddressFromMACT = True
                    End If


                    rowNew.Inactive = False
                    ' Any valid cancel date is kept as the expiry date, but only a date after
                    ' 1/1/1900 makes the billing inactive.
                    If ConversionGateway.IsValidDate(drSource("canc_date")) Then
                        rowNew.BillingExpireDate = drSource("canc_date")
                        If drSource("canc_date") > CDate("1/1/1900") Then rowNew.Inactive = True
                    End If
                    ' no_bill inactivates the billing even when no cancel date is present.
                    If drSource("no_bill") = True Then rowNew.Inactive = True


                    Dim dues_note As String = ConversionGateway.IFNull(drSource("duesnotes"), "").ToString.Trim()
                    Dim stat_notes As String = ConversionGateway.IFNull(drSource("stat_notes"), "").ToString.Trim()

                    ' Dues notes come before status notes, separated by a newline. When both
                    ' are empty, Notes is left unset.
                    If dues_note.Length > 0 And stat_notes.Length > 0 Then
                        rowNew.Notes = dues_note & vbNewLine & stat_notes
                    ElseIf dues_note.Length > 0 Then
                        rowNew.Notes = dues_note
                    ElseIf stat_notes.Length > 0 Then
                        rowNew.Notes = stat_notes
                    End If

                    objDestTable.Rows.Add(rowNew)
                End If
                iProgress += 1
            Next

            objSourceTable.Clear()

            Me.AddMessage("Populating billing table", 0)
            If Me.PopulateData Then
                ConversionGateway.PopulateBillingTable(objDestTable, True, False, Nothing)
                objDestTable.Clear()
            Else
                RaiseEvent TableComplete(objDestTable, GetType(dsBilling.BillingDataTable))
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


End Class
