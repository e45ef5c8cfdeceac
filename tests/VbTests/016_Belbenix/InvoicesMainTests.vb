Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Editing an invoice on frmInvoicesMain against the SQL Server stand-in: the form loads the invoice that its
''' caller names in txtSQLText (GetInvoices, as on opening in edit mode) and the invoice's line items
''' (GetInvoiceChildRecords: the line items tab is the one selected), then saves a changed invoice row as UpdateInvoiceTable does: the modified rows are
''' copied into a clone of the Invoice table and sent through the form's own adapter daInvoice.
''' </summary>
Public Class InvoicesMainTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    ''' <summary>A Friend member of the form (its designer's components).</summary>
    Private Shared Function Member(frm As Object, name As String) As Object
        Return frm.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm, Nothing)
    End Function

    Private Shared Sub Run(frm As Object, name As String)
        frm.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, Nothing)
    End Sub

    Private Function Scalar(sql As String, Optional id As Integer = 0) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub An_invoice_is_loaded_with_its_line_items_and_a_change_is_saved_through_the_forms_adapter()
        Dim itemNum As Integer = 7001
        Scalar("Insert Into RevenueItems (ItemNum, ItemName, Inactive) Values (@ID, 'Annual dues', 0)", itemNum)
        Dim invoiceNum As Integer = CInt(Scalar("Insert Into Invoice (ProfileID, InvoiceDate, DateDue, BillToName, Memo, TotalCost, AmountPaid, DiscountAmount, TaxAmount, ShippingCost, Posted, CommunicateWithProfileID, NotificationMessage, ShowPayLink) " &
                                                "Values (@ID, '2026-03-01', '2026-03-31', 'Acme Supply', 'First memo', 250, 0, 0, 0, 0, 0, 0, 'Please pay', 1); Select SCOPE_IDENTITY()", 42))
        Scalar("Insert Into InvoiceLineItem (InvoiceNum, ItemNum, Item, Quantity, UnitPrice, Amount) Values (@ID, " & itemNum & ", 'Dues', 1, 250, 250)", invoiceNum)

        Using frm As IDisposable = CType(Activator.CreateInstance(GetType(dsInvoice).Assembly.GetType("Belbenix.frmInvoicesMain")), IDisposable)
            CallByName(Member(frm, "txtSQLText"), "Text", CallType.Let, "Select * From Invoice Where InvoiceNum = " & invoiceNum)
            Run(frm, "GetInvoices")
            ' The invoice's boxes are on the form and show the loaded invoice through their bindings (the dollar
            ' amounts are set: FormatDollarValue throws on a NULL one, and Mono then binds none of the later boxes).
            Assert.Same(frm, CallByName(Member(frm, "txtInvoiceNum"), "FindForm", CallType.Method))
            Assert.Equal(invoiceNum.ToString(), CallByName(Member(frm, "txtInvoiceNum"), "Text", CallType.Get))
            Assert.Equal("42", CallByName(Member(frm, "txtProfileID"), "Text", CallType.Get))
            Assert.Equal("Please pay", CallByName(Member(frm, "txtNotificationMessage"), "Text", CallType.Get))
            Assert.True(CBool(CallByName(Member(frm, "chkShowPayLink"), "Checked", CallType.Get)))

            Dim dsInv As DataSet = CType(Member(frm, "DsInvoice1"), DataSet)
            Assert.Equal(1, dsInv.Tables("Invoice").Rows.Count)
            Dim row As DataRow = dsInv.Tables("Invoice").Rows(0)
            Assert.Equal("Acme Supply", row("BillToName").ToString())

            Run(frm, "GetInvoiceChildRecords")
            Dim lineItems As DataTable = CType(Member(frm, "DsInvoiceLineItem1"), DataSet).Tables("InvoiceLineItem")
            Assert.Equal(1, lineItems.Rows.Count)
            ' The item's name comes from the join with RevenueItems; the pick list is filled from the same table.
            Assert.Equal("Annual dues", lineItems.Rows(0)("ItemName").ToString())
            Assert.Equal(1, CType(Member(frm, "DsRevenueItemPickList1"), DataSet).Tables(0).Select("ItemNum = " & itemNum).Length)

            ' UpdateInvoiceTable: the modified rows, stamped, copied into a clone of the table and sent to daInvoice.
            row("Memo") = "Second memo"
            row("TotalCost") = 300D
            row("ChangedBy") = "clerk"
            Dim dirty As DataTable = dsInv.Tables("Invoice").Clone()
            dirty.ImportRow(row)
            Dim da As SqlDataAdapter = CType(Member(frm, "daInvoice"), SqlDataAdapter)
            Assert.Equal(1, da.Update(dirty))

            Assert.Equal("Second memo", Scalar("Select Memo From Invoice Where InvoiceNum = @ID", invoiceNum).ToString())
            Assert.Equal(300.0, CDbl(Scalar("Select TotalCost From Invoice Where InvoiceNum = @ID", invoiceNum)))
            Assert.Equal("clerk", Scalar("Select ChangedBy From Invoice Where InvoiceNum = @ID", invoiceNum).ToString())
            Assert.Equal("Acme Supply", Scalar("Select BillToName From Invoice Where InvoiceNum = @ID", invoiceNum).ToString())
        End Using
    End Sub
End Class
