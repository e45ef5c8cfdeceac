''' <summary>
''' Holds one invoice's header data, its bill-to and ship-to address parts, and a list of
''' WC_LineItemSummary rows, and builds display text and totals from them each time they are read.
''' BillTo and ShipTo assemble multi-line address blocks from the public string fields, and both
''' insert the shared Attention line. The totals and the paid and open flags sum the current line
''' items on every read, so nothing is cached and changes to the list show up at once. IsPaid and
''' IsOpen report their state as Double values of -1 or 0 rather than as Boolean.
''' </summary>
Public Class WC_InvoiceSummary

    Private _InvoiceNum As Integer = 0
    Private _InvoiceDate As Date = Date.Today
    Private _DateDue As Date = Date.Today
    ''' <summary>
    ''' Starts as an empty list, so the totals return 0 and LineItemDescriptions returns an empty
    ''' string for a new invoice.
    ''' </summary>
    Private _LineItems As List(Of WC_LineItemSummary) = New List(Of WC_LineItemSummary)
    Public BillToName As String = ""
    Public BillToAddress1 As String = ""
    Public BillToAddress2 As String = ""
    Public BillToCity As String = ""
    Public BillToState As String = ""
    Public BillToZip As String = ""
    Public BillToZipExt As String = ""
    Public ShipToName As String = ""
    Public ShipToAddress1 As String = ""
    Public ShipToAddress2 As String = ""
    Public ShipToCity As String = ""
    Public ShipToState As String = ""
    Public ShipToZip As String = ""
    Public ShipToZipExt As String = ""

    ''' <summary>
    ''' BillTo and ShipTo both read this field, so a non-blank value becomes the second line of both
    ''' address blocks.
    ''' </summary>
    Public Attention As String = ""

    Public ProfileId As Integer = 0

    Public Property InvoiceNum() As Integer
        Get
            Return _InvoiceNum
        End Get
        Set(ByVal value As Integer)
            _InvoiceNum = value
        End Set
    End Property
    Public Property InvoiceDate() As Date
        Get
            Return _InvoiceDate
        End Get
        Set(ByVal value As Date)
            _InvoiceDate = value
        End Set
    End Property

    Public Property DateDue() As Date
        Get
            Return _DateDue
        End Get
        Set(ByVal value As Date)
            _DateDue = value
        End Set
    End Property

    Public Property LineItems() As List(Of WC_LineItemSummary)
        Get
            Return _LineItems
        End Get
        Set
            ' Replaces the list reference outright; every summing property below reads whatever
            ' list was assigned last.
            _LineItems = Value
        End Set
    End Property
    Public ReadOnly Property BillTo() As String
        Get
            Dim strValue As String = ""
            ' Only the name is trimmed; Attention, the address lines, city, state and zip are used
            ' as stored. For example, name N, Address1 A1, Address2 A2, city C, state S and zip Z
            ' with a blank Attention give three lines: N, then "A1 A2", then "C, S  Z".
            strValue = BillToName.Trim
            If Not Attention.Trim = "" Then
                strValue = strValue & vbNewLine & Attention
            End If
            ' A non-blank Address2 joins Address1 on the same line after one space instead of
            ' starting its own line.
            If Not BillToAddress2.Trim = "" Then
                strValue = strValue & vbNewLine & BillToAddress1 & " " & BillToAddress2
            Else
                strValue = strValue & vbNewLine & BillToAddress1
            End If
            ' City and state are separated by a comma and a space, and state and zip by two
            ' spaces; these separators stay even when the parts are blank.
            strValue = strValue & vbNewLine & BillToCity & ", " & BillToState & "  " & BillToZip
            Return strValue
        End Get
    End Property
    Public ReadOnly Property ShipTo() As String
        Get
            Dim strValue As String = ""
            ' Follows BillTo step for step but reads the ShipTo fields, with Attention taken from
            ' the same shared field, so a format change in one should be matched in the other.
            strValue = ShipToName.Trim
            If Not Attention.Trim = "" Then
                strValue = strValue & vbNewLine & Attention
            End If
            If Not ShipToAddress2.Trim = "" Then
                strValue = strValue & vbNewLine & ShipToAddress1 & " " & ShipToAddress2
            Else
                strValue = strValue & vbNewLine & ShipToAddress1
            End If
            strValue = strValue & vbNewLine & ShipToCity & ", " & ShipToState & "  " & ShipToZip
            Return strValue
        End Get
    End Property

    ''' <summary>
    ''' Gets the Line Item Descriptions concatenated into 1 string.
    ''' </summary>
    Public ReadOnly Property LineItemDescriptions() As String
        Get
            Dim lstrValue As String = ""
            For Each item In LineItems
                ' The comma is added only once the text built so far is non-blank, so the first
                ' item gets no leading separator.
                If Not lstrValue.Trim = "" Then
                    lstrValue &= ", "
                End If
                ' Descr is used when it is non-blank, otherwise ItemName. For example, one item
                ' with Descr "Dues" and one with a blank Descr and ItemName "Fee" give "Dues,
                ' Fee".
                If Not item.Descr.Trim = "" Then
                    lstrValue &= item.Descr.Trim
                Else
                    lstrValue &= item.ItemName.Trim
                End If
            Next
            Return lstrValue
        End Get
    End Property
    Public ReadOnly Property TotalAdjustedLineItemAmount() As Double
        Get
            ' Sums each item's value over the current list, which gives 0 when the list is empty;
            ' the three totals are computed independently of each other.
            Return LineItems.Sum(Function(x) x.AdjustedLineItemAmount)
        End Get
    End Property
    Public ReadOnly Property TotalAdjustedAmountPaid() As Double
        Get
            Return LineItems.Sum(Function(x) x.AdjustedAmountPaid)
        End Get
    End Property
    Public ReadOnly Property TotalAdjustedAmountDue() As Double
        Get
            Return LineItems.Sum(Function(x) x.AdjustedAmountDue)
        End Get
    End Property
    Public ReadOnly Property IsPaid() As Double
        Get
            ' The invoice counts as paid when the summed AdjustedAmountDue is zero or less. Dues
            ' of 50 and -50 sum to 0 and return -1, while a sum of 0.01 returns 0.
            Return If(LineItems.Sum(Function(x) x.AdjustedAmountDue) > 0, 0, -1)
        End Get
    End Property
    ''' <summary>
    ''' Unlike IsPaid which returns -1 for true and 0 for false,
    ''' this just returns the opposite values.
    ''' </summary>
    Public ReadOnly Property IsOpen() As Double
        Get
            ' CLng turns -1 or 0 into a Long, and Not flips every bit, so -1 becomes 0 and 0
            ' becomes -1; the Long then widens back to Double.
            Return Not CLng(IsPaid())
        End Get
    End Property
End Class
