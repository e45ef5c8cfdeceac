Imports WelviNo

''' <summary>
''' Sales tax on invoice lines. A revenue item is taxed by the tax revenue items linked to it
''' (RevenueItemTaxItems); each tax item charges TaxPercent percent of the line's amount, or its
''' TaxFlatAmount when it has no percent.
''' </summary>
Public Class WC_TaxManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The active tax items linked to the revenue item.
    ''' </summary>
    Public Function GetTaxRevenueItemsForTaxableRevenueItem(ByVal RevenueItemNum As Integer) As List(Of WC_RevenueItem)
        Dim objRevenueItemManager As New WC_RevenueItemManager
        Return objRevenueItemManager.GetTaxRevenueItemsForTaxableRevenueItem(RevenueItemNum, Me.ConnectionString)
    End Function

    ''' <summary>
    ''' The tax that one tax item charges on an amount, rounded to cents.
    ''' </summary>
    Public Shared Function GetTaxAmount(ByVal TaxItem As WC_RevenueItem, ByVal Amount As Double) As Double
        If TaxItem.TaxPercent <> 0 Then Return Math.Round(Amount * TaxItem.TaxPercent / 100, 2, MidpointRounding.AwayFromZero)
        Return Math.Round(TaxItem.TaxFlatAmount, 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' The part of a total that is the revenue item's own amount when its taxes are included in the
    ''' total: (Total - flat taxes) / (1 + percent taxes / 100), rounded to cents.
    ''' </summary>
    Public Function GetAmountExcludingTax(ByVal RevenueItemNum As Integer, ByVal TotalIncludingTax As Double) As Double
        Dim lstTaxItems As List(Of WC_RevenueItem) = GetTaxRevenueItemsForTaxableRevenueItem(RevenueItemNum)
        If lstTaxItems.Count = 0 Then Return TotalIncludingTax
        Dim dblPercent As Double = lstTaxItems.Where(Function(t) t.TaxPercent <> 0).Sum(Function(t) t.TaxPercent)
        Dim dblFlat As Double = lstTaxItems.Where(Function(t) t.TaxPercent = 0).Sum(Function(t) t.TaxFlatAmount)
        Return Math.Round((TotalIncludingTax - dblFlat) / (1 + dblPercent / 100), 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' One tax line for each tax item that applies to the lines: its amount is the sum of what it
    ''' charges on each line it taxes. A tax item that already has a line among them gets no
    ''' second one.
    ''' </summary>
    Public Function GetTaxLineItemsForLineItems(ByVal LineItems As List(Of TeltaTia.WC_InvoiceLineItem)) As List(Of TeltaTia.WC_InvoiceLineItem)
        Dim lstTaxLines As New List(Of TeltaTia.WC_InvoiceLineItem)
        Dim dicTaxItems As New Dictionary(Of Integer, WC_RevenueItem)
        Dim dicTaxAmounts As New Dictionary(Of Integer, Double)
        Dim lstLineItemNums As List(Of Integer) = LineItems.Select(Function(l) l.ItemNum).ToList

        For Each objLine As TeltaTia.WC_InvoiceLineItem In LineItems
            For Each objTaxItem As WC_RevenueItem In GetTaxRevenueItemsForTaxableRevenueItem(objLine.ItemNum)
                If lstLineItemNums.Contains(objTaxItem.ItemNum) Then Continue For
                If Not dicTaxItems.ContainsKey(objTaxItem.ItemNum) Then
                    dicTaxItems(objTaxItem.ItemNum) = objTaxItem
                    dicTaxAmounts(objTaxItem.ItemNum) = 0
                End If
                dicTaxAmounts(objTaxItem.ItemNum) += GetTaxAmount(objTaxItem, objLine.Amount)
            Next
        Next

        For Each intItemNum As Integer In dicTaxItems.Keys
            Dim objTaxItem As WC_RevenueItem = dicTaxItems(intItemNum)
            Dim objTaxLine As New TeltaTia.WC_InvoiceLineItem
            objTaxLine.ItemNum = intItemNum
            objTaxLine.Item = objTaxItem.ItemName
            objTaxLine.Descr = If(objTaxItem.Descr <> "", objTaxItem.Descr, objTaxItem.ItemName)
            objTaxLine.Quantity = 1
            objTaxLine.UnitPrice = dicTaxAmounts(intItemNum)
            objTaxLine.Amount = dicTaxAmounts(intItemNum)
            lstTaxLines.Add(objTaxLine)
        Next
        Return lstTaxLines
    End Function

End Class
