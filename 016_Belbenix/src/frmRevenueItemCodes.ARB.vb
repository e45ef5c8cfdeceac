Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmRevenueItemCodes

    ''' <summary>
    ''' Whether the revenue item on the form (txtItemNum) is billed by an active automatic recurring
    ''' billing (ARB): directly for a taxable item, or, for a tax item, through the revenue items it
    ''' taxes (RevenueItemTaxItems). An ARB keeps charging the amount it was set up with, so the change
    ''' named by Action is refused: the user is told, and True is returned.
    ''' </summary>
    Private Function IsTaxRevenueItemOnARB(ByVal Action As TaxRevenueItemActionEnum) As Boolean
        Dim iItemNum As Integer = 0
        If Not Integer.TryParse(txtItemNum.Text.Trim, iItemNum) OrElse iItemNum = 0 Then Return False

        Dim lstItemNums As New List(Of Integer)
        lstItemNums.Add(iItemNum)
        Select Case Action
            Case TaxRevenueItemActionEnum.TaxRIDeletion, TaxRevenueItemActionEnum.TaxRIInactivation, TaxRevenueItemActionEnum.TaxRIDissociation, _
                 TaxRevenueItemActionEnum.TaxRIAssociation, TaxRevenueItemActionEnum.TaxRIModification
                Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                    Dim cmd As New SqlCommand("SELECT ItemNum FROM RevenueItemTaxItems WHERE TaxItemNum = @TaxItemNum", cn)
                    cmd.Parameters.AddWithValue("@TaxItemNum", iItemNum)
                    cn.Open()
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        While dr.Read
                            If Not IsDBNull(dr(0)) AndAlso Not lstItemNums.Contains(CInt(dr(0))) Then lstItemNums.Add(CInt(dr(0)))
                        End While
                    End Using
                End Using
        End Select

        Dim objBillingManager As New WC_BillingManager
        Dim iCount As Integer = objBillingManager.GetAllActiveARBBillingsByRevenueItems(lstItemNums).Count
        If iCount = 0 Then Return False

        Dim sAction As String
        Select Case Action
            Case TaxRevenueItemActionEnum.TaxRIDeletion, TaxRevenueItemActionEnum.TaxableRIDeletion
                sAction = "deleted"
            Case TaxRevenueItemActionEnum.TaxRIInactivation, TaxRevenueItemActionEnum.TaxableRIInactivation
                sAction = "made inactive"
            Case TaxRevenueItemActionEnum.TaxRIDissociation
                sAction = "removed as a tax item"
            Case TaxRevenueItemActionEnum.TaxRIAssociation
                sAction = "added as a tax item"
            Case Else
                sAction = "changed"
        End Select
        MessageBox.Show("This revenue item is billed by " & iCount.ToString & " active automatic recurring billing(s), so it cannot be " & sAction & ".", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
    End Function

End Class
