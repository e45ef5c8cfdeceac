' Builds a map from each product to its revenue item numbers, merging the configured pairs with
' the licence map. It then reads the customer's billing totals for all those item numbers in one
' grouped query. Last, it folds the per-item results back into one licence per product. The
' billing query runs on its own read-only connection, opened and closed within the call, apart
' from the manager's connection or transaction.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_ProductLicenseManager

    ''' <summary>
    ''' This customer's product licences, read from the vendor's billing: a product is licensed
    ''' while the customer's corp profile has an active, unexpired Billing row for one of the
    ''' product's revenue items (ProductNamesAndItemNums and the AppManager's licence map), and its
    ''' Quantity is the sum of those rows' quantities. Every product is listed; one without such a
    ''' row, or a customer without a corp profile, is not licensed. Nothing is granted otherwise.
    ''' </summary>
    Public Function GetProductLicenses() As List(Of WC_ProductLicense)
        ' Both sources add to the same lists, so a product appears in the result only if a source
        ' names it. An item number given twice for one product counts once.
        Dim dicItemNums As New Dictionary(Of WC_ProductLicense.WC_ProductName, List(Of Integer))
        For Each nv As WC_NameValue In ProductNamesAndItemNums
            ' CInt throws when a Value is not numeric, and ParseProductName throws for an unknown
            ' name; either ends the whole call.
            AddProductItemNum(dicItemNums, ParseProductName(nv.Name), CInt(nv.Value))
        Next
        For Each objMap As WC_AppManager_ProductLicenseCorpRevenueItem In GetLicensesToCorpRevenueItemsMap()
            AddProductItemNum(dicItemNums, CType(objMap.ProductLicenseNumber, WC_ProductLicense.WC_ProductName), objMap.CorpRevenueItemNum)
        Next

        Dim dicLines As New Dictionary(Of Integer, Integer)
        Dim dicQuantities As New Dictionary(Of Integer, Double)
        Dim objUtilities As New WC_WelraNoUtilities
        Dim intCorpProfileID As Integer = objUtilities.GetClientCorpProfileID()
        Dim strCorpConnectionString As String = objUtilities.GetReadOnlyCorpConnectionString()
        ' Flattened and de-duplicated so an item shared by two products is queried once; both
        ' products then receive its quantity.
        Dim lstAllItemNums As List(Of Integer) = dicItemNums.Values.SelectMany(Function(l) l).Distinct.ToList

        ' When any of these checks fails, both dictionaries stay empty and every product comes
        ' back unlicensed with Quantity 0.
        If intCorpProfileID > 0 AndAlso strCorpConnectionString <> "" AndAlso lstAllItemNums.Count > 0 Then
            Using conn As New SqlConnection(strCorpConnectionString)
                conn.Open()
                Using cmd As New SqlCommand()
                    cmd.Connection = conn
                    Dim lstNames As New List(Of String)
                    ' One parameter per item number, e.g. items 5 and 9 give "@Item0, @Item1". The
                    ' list is non-empty here, so the IN clause always has at least one name.
                    For i As Integer = 0 To lstAllItemNums.Count - 1
                        lstNames.Add("@Item" & i.ToString)
                        cmd.Parameters.AddWithValue("@Item" & i.ToString, lstAllItemNums(i))
                    Next
                    cmd.Parameters.AddWithValue("@ProfileID", intCorpProfileID)
                    cmd.CommandText = "SELECT ItemNum, COUNT(BillingID) AS Lines, SUM(ISNULL(Quantity, 0)) AS Quantity FROM Billing " &
                                      "WHERE ProfileID = @ProfileID AND Inactive = 0 AND (BillingExpires = 0 OR (BillingExpires = 1 AND BillingExpireDate >= GETDATE())) " &
                                      "AND ItemNum IN (" & String.Join(", ", lstNames) & ") GROUP BY ItemNum"
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            Dim intItemNum As Integer = Convert.ToInt32(rdr("ItemNum"))
                            dicLines(intItemNum) = Convert.ToInt32(rdr("Lines"))
                            dicQuantities(intItemNum) = If(IsDBNull(rdr("Quantity")), 0, Convert.ToDouble(rdr("Quantity")))
                        End While
                    End Using
                End Using
            End Using
        End If

        Dim lstLicenses As New List(Of WC_ProductLicense)
        For Each objProduct As WC_ProductLicense.WC_ProductName In dicItemNums.Keys
            Dim objLicense As New WC_ProductLicense With {.ProductName = objProduct}
            For Each intItemNum As Integer In dicItemNums(objProduct)
                ' Example: a product with items 5 and 9, where billing returned item 5 with 2
                ' lines totalling 3.0 and no row for 9, gives HasValidLicense True and Quantity 3.
                If dicLines.ContainsKey(intItemNum) AndAlso dicLines(intItemNum) > 0 Then
                    objLicense.HasValidLicense = True
                    objLicense.Quantity += dicQuantities(intItemNum)
                End If
            Next
            lstLicenses.Add(objLicense)
        Next
        Return lstLicenses
    End Function

    Private Shared Sub AddProductItemNum(ByVal ItemNums As Dictionary(Of WC_ProductLicense.WC_ProductName, List(Of Integer)), ByVal Product As WC_ProductLicense.WC_ProductName, ByVal ItemNum As Integer)
        ' The list is created on a product's first item, and a repeated item number is ignored.
        If Not ItemNums.ContainsKey(Product) Then ItemNums(Product) = New List(Of Integer)
        If Not ItemNums(Product).Contains(ItemNum) Then ItemNums(Product).Add(ItemNum)
    End Sub

    ''' <summary>
    ''' The product named by number ("12") or by name ("JobScheduler").
    ''' </summary>
    Private Shared Function ParseProductName(ByVal Name As String) As WC_ProductLicense.WC_ProductName
        Dim intValue As Integer
        ' Numeric text is cast without a range check, so "12" gives value 12 even when no member
        ' has it. Other text goes to a case-sensitive Enum.Parse, which throws ArgumentException
        ' for an unknown name.
        If Integer.TryParse(Name, intValue) Then Return CType(intValue, WC_ProductLicense.WC_ProductName)
        Return CType([Enum].Parse(GetType(WC_ProductLicense.WC_ProductName), Name), WC_ProductLicense.WC_ProductName)
    End Function

End Class
