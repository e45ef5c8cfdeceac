' Converts member data read over OLE DB into typed listing and billing tables. AddListing joins
' dire with memb and turns each usable row into a listing row. GetCategoryID resolves category
' names against the rows of mobj_DestTable_ListingCategory. AddBilling joins mact, moat and memb
' to build billing rows with per-cycle amounts, an inactive state and notes, and sets
' mbol_BillingAddressFromMACT when it maps an alternate billing address. Each table then goes to
' ConversionGateway when PopulateData is set, or is handed to listeners through TableComplete
' together with its type.
Imports WelviNo
Imports System.Data.OleDb
Imports BraraLin
Imports PrisaLin
Imports Belbenix_Ext
Imports System.Windows.Forms

Partial Public Class WC_CommonConversion_OBTARA_v2

    Inherits WC_ConversionBase
    Implements IWC_Conversion
#Region "Members"

#End Region

#Region "Functions"

    Public Overridable Sub AddListing()
        AddMessage("Extracting listings")
        Dim dt As New dsListing.ListingDataTable
        Dim strSQL As String = String.Empty

        Try

            ' In test mode, TestModeIDs_CommaSeperatedStrings is spliced into the IN list exactly
            ' as given, so it must already be a valid comma-separated list for the query to run.
            If TestMode Then
                strSQL = "select memb.addkeyword, dire.*, memb.busdesc from dire, memb where dire.id = memb.id and memb.id in(" & TestModeIDs_CommaSeperatedStrings & ") order by dire.id"
            Else
                strSQL = "select memb.addkeyword, dire.*, memb.busdesc from dire, memb where dire.id = memb.id order by dire.id"
            End If

            Dim dr As OleDbDataReader = ExecuteDataReader(strSQL)

            Dim int_CurrentProfile As Integer
            While dr.Read

                ' Val returns 0 for non-numeric text, so rows with a non-numeric, zero or negative
                ' id are skipped, as are rows with a blank category.
                If Val(dr("id").ToString.Trim) > 0 AndAlso Not String.IsNullOrWhiteSpace(dr("category")) Then

                    Dim drNew As dsListing.ListingRow = dt.NewListingRow

                    drNew.ProfileID = dr("id")
                    drNew.ListingID = dr("dire_id")
                    ' The category text is trimmed here because GetCategoryID compares it exactly.
                    ' An unmatched name yields 0.
                    drNew.CategoryID = GetCategoryID(dr("category").ToString.Trim)
                    drNew.SubCategoryID = 0
                    drNew.Descr = dr("busdesc")
                    drNew.ListingPrefix = "ZZ"
                    drNew.Expires = False
                    drNew.WebListing = True
                    drNew.PrintListing = True
                    drNew.Active = True
                    drNew.Directions = dr("directions")
                    drNew.DefaultAppearance = True
                    drNew.OverrideProfileSettings = False
                    drNew.OverrideSystemPreferences = False
                    drNew.DateCreated = Date.Now
                    drNew.DateChanged = Date.Now
                    drNew.ChangedBy = "wc conversion"
                    If Not String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("addkeyword"), "")) Then
                        drNew.Keywords = dr("addkeyword").ToString.Trim
                    End If
                    drNew.ListingNotes = dr("custom01").ToString.Trim

                    ' Only entries whose dire_num is below 2 keep the source primary_ flag. Every
                    ' later entry for the member is forced to be non-primary.
                    If dr("dire_num") < 2 Then
                        drNew.PrimaryListing = dr("primary_")
                    Else
                        drNew.PrimaryListing = False
                    End If
                    ' int_CurrentProfile takes the trimmed dire_id, converted to Integer, and the
                    ' duplicate check on the next step compares it with ProfileID.
                    int_CurrentProfile = dr("dire_id").ToString.Trim

                    ' The row is added only when no row already in dt has a ProfileID equal to
                    ' int_CurrentProfile. Every existing row is scanned once per source row, so
                    ' the cost grows with the table.
                    If dt.Rows.Cast(Of Object).Select(Function(row) CType(row, dsListing.ListingRow)).Where(Function(row) row.ProfileID = int_CurrentProfile).Select(Function(row) row).Count < 1 Then
                        dt.Rows.Add(drNew)
                    End If

                End If
            End While

            dr.Close()
            dr.Dispose()

        Catch ex As Exception
            ' Callers receive a plain Exception whose message is the full text of the innermost
            ' exception, so the original exception type is lost.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
        AddMessage("Populating listings", 0)
        If PopulateData Then
            ' When populating directly, the table is cleared afterwards so its rows are not kept
            ' in memory.
            ConversionGateway.PopulateListingTable(dt, True, True, Nothing)
            dt.Clear()
        Else
            RaiseEvent TableComplete(dt, GetType(dsListing.ListingDataTable))
        End If

    End Sub

    ''' <summary>
    ''' The search is linear and uses an exact, case-sensitive match against the trimmed category
    ''' column. The first match wins. When nothing matches, the Integer default of 0 is returned.
    ''' </summary>
    Public Overridable Function GetCategoryID(ByVal strCategory As String) As Integer
        Try
            Dim intCategoryID As Integer
            For i As Integer = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
                If strCategory = mobj_DestTable_ListingCategory.Rows(i)("category").ToString.Trim Then
                    intCategoryID = mobj_DestTable_ListingCategory.Rows(i)("categoryid")
                    Exit For
                End If
            Next
            Return intCategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    Public Overridable Sub AddBilling()
        AddMessage("Extracting billings")
        Dim dt As New dsBilling.BillingDataTable

        Try
            Dim dr As OleDbDataReader

            'Assuming there is no billing without contact for SQM
            dr = ExecuteDataReader("select mact.canc_date, mact.stat_notes, memb.id, memb.bill_name, memb.status, mact.acctcode, mact.altaddr, mact.billadd_id, mact.no_bill, moat.descript, mact.ancr_date, mact.annualdues, mact.paid_asqm, mact.billmanual, mact.duesnotes, moat.gl_acct, moat.glaccural from mact left outer join moat on mact.acctcode = moat.acctcode left outer join memb on mact.id = memb.id where mact.annualdues > 0 and memb.id is not null order by mact.acctcode")
            ' The query yields only rows with annualdues above 0 and a matching member. Rows with
            ' a blank acctcode are skipped below.
            While dr.Read

                If Not String.IsNullOrWhiteSpace(dr("acctcode")) Then


                    Dim drBil As dsBilling.BillingRow = dt.NewBillingRow

                    drBil.ProfileID = dr("id")
                    ' Only the month and year of ancr_date are kept and the anchor day is fixed at
                    ' 1, so a mid-month anchor date becomes the first of that month in the same
                    ' year.
                    drBil.AnchorMonth = CDate(dr.Item("ancr_date")).Month
                    drBil.AnchorDay = 1
                    drBil.StartingYear = CDate(dr.Item("ancr_date")).Year
                    drBil.RevenueItem = dr("acctcode")
                    drBil.ItemNum = GetRevenueItemNum(ConversionGateway.IFNull(dr("acctcode"), ""), _
                                                      ConversionGateway.IFNull(dr("gl_acct"), ""), _
                                                      ConversionGateway.IFNull(dr("glaccural"), ""))
                    drBil.Quantity = 1
                    drBil.BillManually = dr("billmanual")
                    drBil.InvoiceSeparately = True
                    drBil.Attention = ConversionGateway.IFNull(dr("bill_name"), "")
                    drBil.YearlyAmount = dr("annualdues")
                    ' The code is trimmed and upper-cased before matching, so "q" counts as
                    ' quarterly. For example, yearly 1000 with "Q" gives 250.00 per cycle, and
                    ' with "M" gives 1000/12 = 83.333, which rounds to 83.33. Any other value,
                    ' including blank, bills the full yearly amount every 12 months.
                    Select Case (dr("paid_asqm").ToString.Trim.ToUpper)
                        Case "S"
                            drBil.BillingCycle = "Every 6 Months"
                            drBil.AmountPerCycle = Math.Round(drBil.YearlyAmount / 2, 2)
                        Case "Q"
                            drBil.BillingCycle = "Every 3 Months"
                            drBil.AmountPerCycle = Math.Round(drBil.YearlyAmount / 4, 2)
                        Case "M"
                            drBil.BillingCycle = "Every Month"
                            drBil.AmountPerCycle = Math.Round(drBil.YearlyAmount / 12, 2)
                        Case Else
                            drBil.BillingCycle = "Every 12 Months"
                            drBil.AmountPerCycle = drBil.YearlyAmount
                    End Select
                    ' Quantity is 1, so the unit price equals the amount per cycle.
                    drBil.UnitPrice = drBil.AmountPerCycle
                    drBil.DateCreated = Date.Now
                    drBil.DateChanged = Date.Now
                    drBil.Descr = ConversionGateway.IFNull(dr("descript"), "").ToString.Trim
                    ' MapAddress is called only when billadd_id is positive and altaddr is true.
                    If dr("billadd_id").ToString.Trim > 0 And dr("altaddr").ToString.Trim = True Then
                        MapAddress("Billing", dr("billadd_id").ToString.Trim, drBil.ProfileID.ToString)
                        mbol_BillingAddressFromMACT = True
                    End If
                    drBil.Inactive = False
                    ' A valid cancellation date always becomes the expire date. Only a date after
                    ' 1/1/1900 also marks the row inactive, so a date on or before it leaves the
                    ' row active.
                    If ConversionGateway.IsValidDate(dr("canc_date")) = True Then
                        drBil.BillingExpireDate = dr("canc_date")
                        If dr("canc_date") > CDate("1/1/1900") Then
                            drBil.Inactive = True
                        End If
                    End If

                    ' no_bill marks the row inactive regardless of the cancellation date.
                    If dr("no_bill").ToString.Trim = True Then
                        drBil.Inactive = True
                    End If

                    Dim str_Notes1 As String = ConversionGateway.IFNull(dr("duesnotes"), "").ToString.Trim
                    Dim str_Notes2 As String = ConversionGateway.IFNull(dr("stat_notes"), "").ToString.Trim
                    ' When both note fields have text, they are joined with a line break. When
                    ' both are empty, Notes is left unset.
                    If str_Notes1.Length > 0 And str_Notes2.Length > 0 Then
                        drBil.Notes = str_Notes1 & vbCrLf & str_Notes2
                    ElseIf str_Notes1.Length > 0 Then
                        drBil.Notes = str_Notes1
                    ElseIf str_Notes2.Length > 0 Then
                        drBil.Notes = str_Notes2
                    End If

                    dt.Rows.Add(drBil)

                End If

            End While
            dr.Close()
            dr.Dispose()
            AddMessage("Populating billing table", 0)
            ' Billing is populated with the second flag False, whereas listings pass True for both
            ' flags.
            If PopulateData Then
                ConversionGateway.PopulateBillingTable(dt, True, False, Nothing)
                dt.Clear()
            Else
                RaiseEvent TableComplete(dt, GetType(dsBilling.BillingDataTable))
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub

#End Region

End Class
