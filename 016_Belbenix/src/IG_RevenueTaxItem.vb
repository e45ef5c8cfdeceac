' Keeps the RevenueItemTaxItems table, which pairs a taxable item number (ItemNum) with a tax item
' number (TaxItemNum). Callers set ItemNum and TaxItemNum before calling the insert or the list
' delete, because both build their SQL from those fields. The query and the two single-key deletes
' take their keys as arguments instead. Each data method creates its own IG_Data object for one
' statement and disposes it afterwards. The insert and the list delete report outcomes as returned
' strings, including exception text, while the other three rethrow.
Imports BelreNo

Public Class IG_RevenueTaxItem

#Region "Class Level Variables"
    Private mint_ItemNum As Integer = 0
    Private mint_TaxItemNum As Integer = 0
#End Region

#Region "Class Level Enumerations"

#End Region

#Region "Accessors"
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
        End Set
    End Property

    Public Property TaxItemNum() As Integer
        Get
            Return mint_TaxItemNum
        End Get
        Set(ByVal value As Integer)
            mint_TaxItemNum = value
        End Set
    End Property

#End Region

#Region "Public Methods"
    Public Sub New()
        ' Sets the culture on the calling thread, not just on this object, so number and date
        ' formatting for all later code on that thread follows en-US.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


#Region "Data Functions"
    Public Function InsertRevenueItemTaxItem() As String
        Try
            Dim str_Message As String = ""
            Dim data_ig As New IG_Data("")
            'Check if Tax Item already added
            Dim str_Check As String
            Dim int_Check As Integer
            ' The pair is counted first so that calling the insert twice does not duplicate a row.
            ' When the count is nonzero nothing is written and the empty message is returned.
            str_Check = "Select Count(*) From RevenueItemTaxItems Where ItemNum = " & mint_ItemNum.ToString() & " And TaxItemNum = " & mint_TaxItemNum.ToString()
            int_Check = CInt(data_ig.ExecuteScalarCommand(str_Check, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            If int_Check = 0 Then
                Dim str_Insert As String
                str_Insert = " Insert Into RevenueItemTaxItems(ItemNum, TaxItemNum)Values(" & mint_ItemNum & ", " & mint_TaxItemNum & ")"
                data_ig.ExecuteInsertCommand(str_Insert, Nothing, Nothing)
                str_Message = "Revenue Tax Item Saved"
            End If
            data_ig.Dispose()
            Return str_Message
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function DeleteMultipleRevenueItemTaxItems(ByVal ary As ArrayList) As String
        Try
            Dim data_ig As New IG_Data("")
            Dim str_Delete As String
            ' Only tax items listed in ary are removed, and only for the current ItemNum. For
            ' example, ItemNum 5 with ary {7, 9} removes rows (5,7) and (5,9). The success text is
            ' returned whether or not any rows matched.
            str_Delete = " Delete From RevenueItemTaxItems Where ItemNum = " & mint_ItemNum.ToString() & " And TaxItemNum In (" & data_ig.ConvertArraylistToCommaSeperatedString(ary) & ")"
            data_ig.ExecuteUpdateCommand(str_Delete, Nothing, Nothing)
            data_ig.Dispose()
            Return "Revenue Items Deleted"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function GetTaxRevenueItemsDataTableFromTaxableRevenueItems(ByVal ary As ArrayList) As DataTable
        Dim data_table As New DataTable
        Try
            Dim data_ig As New IG_Data("")
            Dim str_Select As String
            ' Yields one row per link whose taxable item is in ary. Each row carries the tax
            ' item's pricing columns, with RevenueItems.ItemNum aliased as TaxItemNum. Because the
            ' join is on TaxItemNum, the Inactive = 0 filter drops inactive tax items, not
            ' inactive taxable items.
            str_Select = "Select RevenueItemTaxItems.ItemNum, RevenueItems.ItemNum As TaxItemNum, RevenueItems.UnitPrice, RevenueItems.BasePrice, RevenueItems.FlatFee, RevenueItems.TaxPercent, RevenueItems.TaxFlatAmount From RevenueItems Inner Join RevenueItemTaxItems On RevenueItemTaxItems.TaxItemNum = RevenueItems.ItemNum Where RevenueItems.Inactive = 0 And RevenueItemTaxItems.ItemNum In (" & data_ig.ConvertArraylistToCommaSeperatedString(ary) & ")"
            data_ig.GetDataAdapter(str_Select, Nothing, Nothing, CommandType.Text, Nothing).Fill(data_table)
            data_ig.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        ' Only reached without an exception, so the caller either gets the filled table or the
        ' rethrown error.
        Return data_table
    End Function

    Public Sub DeleteMultipleRevenueItemTaxItemsByTaxItemNum(ByVal intTaxItemNum As Integer)
        Try
            Dim data_ig As New IG_Data("")
            Dim str_Delete As String
            ' Removes every link in which this item serves as the tax item, across all taxable
            ' items.
            str_Delete = " Delete From RevenueItemTaxItems Where TaxItemNum = " & intTaxItemNum.ToString()
            data_ig.ExecuteUpdateCommand(str_Delete, Nothing, Nothing)
            data_ig.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteMultipleRevenueItemTaxItemsByTaxableItemNum(ByVal intTaxableItemNum As Integer)
        Try
            Dim data_ig As New IG_Data("")
            Dim str_Delete As String
            ' Removes every tax item linked to this taxable item, leaving the tax items' own
            ' RevenueItems rows untouched.
            str_Delete = " Delete From RevenueItemTaxItems Where ItemNum = " & intTaxableItemNum.ToString()
            data_ig.ExecuteUpdateCommand(str_Delete, Nothing, Nothing)
            data_ig.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#End Region

End Class
