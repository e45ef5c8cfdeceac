' Starts a PayPal Express Checkout: it collects invoices and their line items, fills in missing
' amounts and descriptions, and sends a SetExpressCheckout request to the NVP API. Callers set the
' credentials, ReturnURL, CancelURL and one of IsEventRegistration or IsOnlineBillPay. They add
' invoices with AddInvoiceToPurchase, optionally add more lines with AddInvoiceLineItemToPurchase,
' and then call RequestPayPalExpressPayment. That method saves the basket to a temporary XML file
' whose name goes into the return and cancel links, then redirects the browser to PayPal when a
' token comes back. It reports errors through IsFailure and Message.
Imports WelviNo
Imports System.Web

Public Class WC_PayPalExpressManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Defaults to True, so requests go to the sandbox endpoints until this is set to False.
    ''' </summary>
    Private mbol_UseSandBoxAccount As Boolean = True
    Public Property UseSandBoxAccount() As Boolean
        Get
            Return mbol_UseSandBoxAccount
        End Get
        Set(value As Boolean)
            mbol_UseSandBoxAccount = value
        End Set
    End Property

    Private mstr_PayPalExpressLiveAPIURL As String = "https://api-3t.paypal.com/nvp"
    Public Property PayPalExpressLiveAPIURL() As String
        Get
            Return mstr_PayPalExpressLiveAPIURL
        End Get
        Set(value As String)
            mstr_PayPalExpressLiveAPIURL = value
        End Set
    End Property

    Private mstr_PayPalExpressSandboxAPIURL As String = "https://api-3t.sandbox.paypal.com/nvp"
    Public Property PayPalExpressSandboxAPIURL() As String
        Get
            Return mstr_PayPalExpressSandboxAPIURL
        End Get
        Set(value As String)
            mstr_PayPalExpressSandboxAPIURL = value
        End Set
    End Property

    ''' <summary>
    ''' These are the browser pages the buyer is sent to with the returned token; UseSandBoxAccount
    ''' decides which one is used.
    ''' </summary>
    Private mstr_PayPalExpressURLToRetrieveSandBoxToken As String = "https://www.sandbox.paypal.com/cgi-bin/webscr"
    Private mstr_PayPalExpressURLToRetrieveLiveToken As String = "https://www.paypal.com/cgi-bin/webscr"


    Private mstr_PayPalExpressAPIUsername As String = "sandbox-facilitator_api1.shop.example" 'paypal sandbox
    Public Property PayPalExpressAPIUsername() As String
        Get
            Return mstr_PayPalExpressAPIUsername
        End Get
        Set(value As String)
            mstr_PayPalExpressAPIUsername = value
        End Set
    End Property

    Private mstr_PayPalExpressAPIPassword As String = "YOUR_PAYPAL_API_PASSWORD"
    Public Property PayPalExpressAPIPassword() As String
        Get
            Return mstr_PayPalExpressAPIPassword
        End Get
        Set(value As String)
            mstr_PayPalExpressAPIPassword = value
        End Set
    End Property

    Private mstr_PayPalExpressAPISignature As String = "YOUR_PAYPAL_API_SIGNATURE"
    Public Property PayPalExpressAPISignature() As String
        Get
            Return mstr_PayPalExpressAPISignature
        End Get
        Set(value As String)
            mstr_PayPalExpressAPISignature = value
        End Set
    End Property


    ''' <summary>
    ''' The page the buyer came from; it is added as sourceurl to the return link and must not be
    ''' blank when a request is made.
    ''' </summary>
    Private mstr_ReturnURL As String = ""
    Public Property ReturnURL() As String
        Get
            Return mstr_ReturnURL
        End Get
        Set(value As String)
            mstr_ReturnURL = value
        End Set
    End Property

    Private mstr_CancelURL As String = ""
    Public Property CancelURL() As String
        Get
            Return mstr_CancelURL
        End Get
        Set(value As String)
            mstr_CancelURL = value
        End Set
    End Property

    ''' <summary>
    ''' Set by UpdateFilePathsAndURLS and then extended with query parameters during each request.
    ''' </summary>
    Private mstr_BaseReturnURL As String = ""
    Private mstr_BaseCancelURL As String = ""

    ''' <summary>
    ''' Invoices in the basket; the whole list is saved to the temp file and its line items become
    ''' the lines of the request.
    ''' </summary>
    Private mlst_ItemsToPurchase As New List(Of WC_Invoice)
    Public ReadOnly Property ItemsToPurchase() As List(Of WC_Invoice)
        Get
            Return mlst_ItemsToPurchase
        End Get
    End Property

    Private mstr_CurrencyCode As String = "USD"
    Public Property CurrencyCode() As String
        Get
            Return mstr_CurrencyCode
        End Get
        Set(value As String)
            mstr_CurrencyCode = value
        End Set
    End Property

    Private mstr_Message As String = ""
    ''' <summary>
    ''' Declared without a type, so it holds an Object; the request method stores strings in it.
    ''' </summary>
    Public Property Message()
        Get
            Return mstr_Message
        End Get
        Set(value)
            mstr_Message = value
        End Set
    End Property

    Private mbol_IsFailure As Boolean = False
    Public Property IsFailure() As Boolean
        Get
            Return mbol_IsFailure
        End Get
        Set(value As Boolean)
            mbol_IsFailure = value
        End Set
    End Property

    Private mstr_TempSerializedFileName As String = ""
    Public Property TempSerializedFileName() As String
        Get
            Return mstr_TempSerializedFileName
        End Get
        Set(value As String)
            mstr_TempSerializedFileName = value
        End Set
    End Property

    Private mstr_TempSerializedFolderName As String = ""
    Public Property TempSerializedFolderName() As String
        Get
            Return mstr_TempSerializedFolderName
        End Get
        Set(value As String)
            mstr_TempSerializedFolderName = value
        End Set
    End Property

    ''' <summary>
    ''' Joins folder and file with a backslash; for example, folder C:\Temp and file a.xml give
    ''' C:\Temp\a.xml.
    ''' </summary>
    Public ReadOnly Property TempSerializedFileFullPath() As String
        Get
            Return TempSerializedFolderName & "\" & TempSerializedFileName
        End Get
    End Property

    ''' <summary>
    ''' Added as the message parameter of the return link; CancelMessage has the same role on the
    ''' cancel link.
    ''' </summary>
    Private mstr_ReturnMessage As String = ""
    Public Property ReturnMessage() As String
        Get
            Return mstr_ReturnMessage
        End Get
        Set(value As String)
            mstr_ReturnMessage = value
        End Set
    End Property

    Private mstr_CancelMessage As String = ""
    Public Property CancelMessage() As String
        Get
            Return mstr_CancelMessage
        End Get
        Set(value As String)
            mstr_CancelMessage = value
        End Set
    End Property

    ''' <summary>
    ''' IsOnlineBillPay and IsEventRegistration choose the temp file prefix, and one of them must be
    ''' set before a request.
    ''' </summary>
    Private mbol_IsOnlineBillPay As Boolean = False
    Public Property IsOnlineBillPay() As Boolean
        Get
            Return mbol_IsOnlineBillPay
        End Get
        Set(value As Boolean)
            mbol_IsOnlineBillPay = value
        End Set
    End Property

    Private mbol_IsEventRegistration As Boolean = False
    Public Property IsEventRegistration() As Boolean
        Get
            Return mbol_IsEventRegistration
        End Get
        Set(value As Boolean)
            mbol_IsEventRegistration = value
        End Set
    End Property


    ''' <summary>
    ''' Every line item of the invoice is completed before the invoice is added, so revenue items
    ''' and amounts are ready when the request is built.
    ''' </summary>
    Public Function AddInvoiceToPurchase(ByVal Invoice As WC_Invoice)
        Dim RevenueItemManager As New WC_RevenueItemManager
        RevenueItemManager.ConnectionString = Me.ConnectionString

        For Each LineItem As TeltaTia.WC_InvoiceLineItem In Invoice.InvoiceLineItems
            Call AddNecessaryDataToLineItem(LineItem)
        Next

        mlst_ItemsToPurchase.Add(Invoice)

    End Function

    Public Function AddInvoiceLineItemToPurchase(ByVal LineItem As TeltaTia.WC_InvoiceLineItem)
        ' A line item can only be attached to an invoice that is already in the basket.
        If mlst_ItemsToPurchase.Count = 0 Then Throw New Exception("You must first call AddInvoiceToPurchase.")
        Dim bol_FoundBasketItem As Boolean = False
        For Each BasketItem As WC_Invoice In mlst_ItemsToPurchase
            ' Every basket invoice with a matching InvoiceNum gets the line item, because the loop
            ' does not stop at the first match.
            If BasketItem.InvoiceNum = LineItem.InvoiceNum Then
                bol_FoundBasketItem = True
                Call AddNecessaryDataToLineItem(LineItem)
                BasketItem.InvoiceLineItems.Add(LineItem)
            End If
        Next
        If Not bol_FoundBasketItem Then
            Throw New Exception("An Invoice with InvoiceNum " & LineItem.InvoiceNum.ToString & " was not found in the ItemsToPurchase collection.")
        End If
    End Function

    Public Sub AddNecessaryDataToLineItem(LineItem As TeltaTia.WC_InvoiceLineItem)
        Dim RevenueItemManager As New WC_RevenueItemManager
        RevenueItemManager.ConnectionString = Me.ConnectionString
        Dim LineItemManager As New WC_InvoiceLineItemManager
        LineItemManager.ConnectionString = Me.ConnectionString
        ' A quantity of zero or less is treated as one.
        If LineItem.Quantity <= 0 Then LineItem.Quantity = 1
        ' A revenue item without a positive ItemNum counts as not loaded, so it is fetched by the
        ' line's ItemNum and converted to the invoice model's type.
        If LineItem.RevenueItem.ItemNum <= 0 Then
            LineItem.RevenueItem = WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_RevenueItem)(RevenueItemManager.GetRevenueItem(LineItem.ItemNum))
        End If
        ' Only a missing adjusted amount (zero or less) is filled in. A stored line with
        ' LineItemID above 0 reads it from the database, while a new line uses Amount; for
        ' example, a new line with Amount 25 gets 25.
        If LineItem.AdjustedAmountDue <= 0 Then
            If LineItem.LineItemID > 0 Then
                LineItem.AdjustedAmountDue = LineItemManager.GetAdjustedAmountDue(LineItem.LineItemID)
            Else
                LineItem.AdjustedAmountDue = LineItem.Amount
            End If
        End If
    End Sub

    Public Sub UpdateFilePathsAndURLS()
        Dim SystemURLManager As New WC_SystemURLManager
        Dim filePrefix As String = ""
        ' When both flags are set, the bill-pay prefix wins because it is assigned second.
        If IsEventRegistration Then
            filePrefix = "PPE_EventSignUps.xml"
        End If
        If IsOnlineBillPay Then
            filePrefix = "PPE_Invoices.xml"
        End If
        If filePrefix.Trim = "" Then Throw New Exception("IsEventRegistration or IsOnlineBillPay must be set.")

        ' The file name is built from the prefix by GetUniqueFileName and is later sent as sfn in
        ' the return and cancel links.
        TempSerializedFileName = WC_FileSystemUtilities.GetUniqueFileName(filePrefix)
        TempSerializedFolderName = SystemURLManager.GetTempFolder_FullyQualifiedLocalPath

        ' A host containing localhost gets fixed local links; any other host gets links from the
        ' secure pages folder. The cancel link differs from the return link only by Cancel=true.
        If HttpContext.Current.Request.Url.Host.ToLower.Trim.Contains("localhost") Then
            mstr_BaseReturnURL = "https://localhost.shop.example/PayPalExpress/Return"
            mstr_BaseCancelURL = "https://localhost.shop.example/PayPalExpress/Return?Cancel=true"
        Else
            mstr_BaseReturnURL = SystemURLManager.GetWCPagesFolderPath_Secure & "/PayPalExpress/Return"
            mstr_BaseCancelURL = SystemURLManager.GetWCPagesFolderPath_Secure & "/PayPalExpress/Return?Cancel=true"
        End If

    End Sub

    ''' <summary>
    ''' Builds the SetExpressCheckout call, saves the basket, sends the request, and on success
    ''' redirects to PayPal with the returned token. Any exception is caught and recorded in
    ''' IsFailure and Message rather than rethrown.
    ''' </summary>
    Public Sub RequestPayPalExpressPayment()

        Try
            Dim url As String = ""
            Dim tokenURL As String = ""
            ' The API endpoint and the browser page are chosen together, so a sandbox token is
            ' always sent to the sandbox page.
            If UseSandBoxAccount Then
                url = mstr_PayPalExpressSandboxAPIURL
                tokenURL = mstr_PayPalExpressURLToRetrieveSandBoxToken
            Else
                url = mstr_PayPalExpressLiveAPIURL
                tokenURL = mstr_PayPalExpressURLToRetrieveLiveToken
            End If

            ' This runs before the URL checks, so a missing flag fails here first; it also sets
            ' the temp file name used below.
            Call UpdateFilePathsAndURLS()

            Dim nvpList As New List(Of WC_NameValue)
            nvpList.Add(New WC_NameValue("USER", PayPalExpressAPIUsername))
            nvpList.Add(New WC_NameValue("PWD", PayPalExpressAPIPassword))
            nvpList.Add(New WC_NameValue("SIGNATURE", PayPalExpressAPISignature))
            nvpList.Add(New WC_NameValue("METHOD", "SetExpressCheckout"))
            nvpList.Add(New WC_NameValue("VERSION", "93"))

            If ReturnURL.Trim = "" Then
                Throw New Exception("ReturnURL must be set")
            End If

            If CancelURL.Trim = "" Then
                Throw New Exception("CancelURL must be set")
            End If
            nvpList.Add(New WC_NameValue("PAYMENTREQUEST_0_PAYMENTACTION", "SALE"))
            nvpList.Add(New WC_NameValue("PAYMENTREQUEST_0_CURRENCYCODE", CurrencyCode))

            Dim decTotal As Double = 0.0
            ' Each line item becomes a NAME and AMT pair sharing the suffix n, which counts the
            ' line items within the current invoice.
            For Each InvoiceToPurchase As WC_Invoice In ItemsToPurchase
                Dim n As Integer = 0
                For Each InvoiceLineItem As TeltaTia.WC_InvoiceLineItem In InvoiceToPurchase.InvoiceLineItems
                    ' A blank description falls back to the revenue item's Descr, and then to its
                    ' ItemName.
                    If InvoiceLineItem.Descr.Trim = "" Then InvoiceLineItem.Descr = InvoiceLineItem.RevenueItem.Descr

                    If InvoiceLineItem.Descr.Trim = "" Then InvoiceLineItem.Descr = InvoiceLineItem.RevenueItem.ItemName

                    nvpList.Add(New WC_NameValue("L_PAYMENTREQUEST_0_NAME" & n.ToString, InvoiceLineItem.Descr))
                    nvpList.Add(New WC_NameValue("L_PAYMENTREQUEST_0_AMT" & n.ToString, InvoiceLineItem.AdjustedAmountDue))

                    decTotal = decTotal + InvoiceLineItem.AdjustedAmountDue

                    n = n + 1
                Next

            Next
            ' The total is the sum of the adjusted amounts, formatted to two decimals; for
            ' example, lines of 19.5 and 5 give 24.50.
            nvpList.Add(New WC_NameValue("PAYMENTREQUEST_0_AMT", String.Format("{0:0.00}", decTotal)))

            ' Both links carry the temp file name (sfn), the caller's page (sourceurl) and a
            ' message, so the saved basket can be found from whichever link PayPal uses.
            mstr_BaseReturnURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseReturnURL, "sfn", TempSerializedFileName)
            mstr_BaseCancelURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseCancelURL, "sfn", TempSerializedFileName)

            mstr_BaseReturnURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseReturnURL, "sourceurl", ReturnURL)
            mstr_BaseCancelURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseCancelURL, "sourceurl", CancelURL)

            mstr_BaseReturnURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseReturnURL, "message", ReturnMessage)
            mstr_BaseCancelURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseCancelURL, "message", CancelMessage)

            nvpList.Add(New WC_NameValue("RETURNURL", mstr_BaseReturnURL))
            nvpList.Add(New WC_NameValue("CANCELURL", mstr_BaseCancelURL))


            ' Every pair, credentials included, is sent as a query parameter of the API URL.
            url = WC_QueryStringHelper.AppendQuerystringParametersToURLFromNameValueList(url, nvpList)
            ' The basket is written to disk before the call, so it already exists when the buyer
            ' returns through one of the links.
            Call WC_DataStructureBase.ToXmlFile(ItemsToPurchase, GetType(List(Of WC_Invoice)), TempSerializedFileFullPath, Nothing)

            Dim retval As String = WC_WebUtilities.GetHTMLFromURL(url, False, "Mozilla/4.0")
            ' Any response containing the word failure, in any letter case, is treated as a
            ' failure, and its decoded text goes into Message.
            If retval.ToLower.Trim.Contains("failure") Then
                IsFailure = True
                Message = "FAILURE:  " & WC_WebUtilities.URLDecode(retval)
            Else
                'SUCCESS:  ?TOKEN=EC-9DX89061EE727774C&ACK=SuccessWithWarning&TIMESTAMP=2007%2d01%2d15T17%3a07%3a45Z&CORRELATIONID=566ff78028de2&VERSION=54%2e0&BUILD=2032899
                Dim bol_FoundToken As Boolean = False
                ' The response is itself a query string, and ParseQueryString matches keys
                ' regardless of case, so looking up token finds the TOKEN field.
                Dim nvc As Collections.Specialized.NameValueCollection = HttpUtility.ParseQueryString(retval)
                If nvc.Count > 0 Then
                    If nvc("token") IsNot Nothing Then
                        bol_FoundToken = True
                        Dim ExpressCheckoutToken As String = nvc("token").ToString
                        ' The browser is sent to the chosen PayPal page with the express-checkout
                        ' command and the token.
                        Dim FqRedirectURL As String = tokenURL & "?cmd=_express-checkout&token=" & ExpressCheckoutToken
                        HttpContext.Current.Response.Redirect(FqRedirectURL)
                    End If

                End If
                ' Without a token, the raw response goes into Message with a prefix, and IsFailure
                ' keeps its current value.
                If Not bol_FoundToken Then
                    retval = "The return paramater 'token' was not found.  " & retval
                    Message = retval
                End If

            End If


        Catch ex As Exception
            ' Callers must check IsFailure and Message, because no exception leaves this method.
            IsFailure = True
            Message = ex.Message
        End Try
    End Sub

End Class
