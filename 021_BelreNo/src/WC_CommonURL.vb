''' <summary>
''' Builds links to the event detail and invoice viewer pages beneath the WC pages directory
''' reported by the application instance, in root-relative or full form. Each id is added as a query
''' string parameter through WC_QueryStringHelper. The invoice link also carries an lk parameter
''' holding the application's LicKey encrypted by WC_Encryption, so the viewer page receives it
''' alongside the invoice number.
''' </summary>
Public Class WC_CommonURL


    Public Shared Function WebsiteRootRelativePathToEventDetailPage(EventID As Integer) As String
        Dim Page_URL As String
        Page_URL = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToWCPagesDirectory & "/wcevents/eventdetail.aspx", "eventid", EventID.ToString())
        Return Page_URL
    End Function

    Public Shared Function WebsiteFullPathToEventDetailPage(EventID As Integer) As String
        Dim Page_URL As String
        Page_URL = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebsiteFullPathToWCPagesDirectory & "/wcevents/eventdetail.aspx", "eventid", EventID.ToString())
        Return Page_URL
    End Function

    Public Shared Function WebsiteRootRelativePathToInvoiceViewer(InvoiceNum As Integer) As String

        Dim Page_URL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToWCPagesDirectory & "/wcecommerce/viewinvoice.aspx", "invoicenum", InvoiceNum.ToString())

        Dim e As WC_Encryption = New WC_Encryption()
        Dim l As String = e.Encrypt(WC_ApplicationManager.ApplicationInstance.LicKey)

        Page_URL = WC_QueryStringHelper.AppendQueryStringParameterToURL(Page_URL, "lk", l)
        Return Page_URL
    End Function

End Class
