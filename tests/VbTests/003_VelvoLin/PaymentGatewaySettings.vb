' Starts one GatewayServer for the whole test run, on first use, and redirects every listed
' payment part to it. StartServer rewrites each part's address settings through reflection and
' also sets one process environment variable. Tests reach the server only through Server, so the
' first read does all the redirection before any part sends a request. NewCardTransaction gives
' tests a complete card transaction to send.
Imports System.Reflection
Imports PaymentGateway

Namespace PaymentTests

    ''' <summary>
    ''' One gateway stand-in on this machine for all payment tests. The payment parts read their
    ''' service addresses from their own application settings (My.Settings); this points those
    ''' settings, and the Authorize.Net SDK's gateway address, at the stand-in.
    ''' </summary>
    Public Module PaymentGatewaySettings

        ''' <summary>
        ''' Lazy runs StartServer once, on the first read of Server. Its default mode is
        ''' thread-safe, so tests that race to first use still share one server and one set of
        ''' settings.
        ''' </summary>
        Private ReadOnly mobj_Server As New Lazy(Of GatewayServer)(AddressOf StartServer)

        Public ReadOnly Property Server As GatewayServer
            Get
                Return mobj_Server.Value
            End Get
        End Property

        Private Function StartServer() As GatewayServer
            Dim server As New GatewayServer()
            ' Every address is BaseUrl followed by a relative path, so BaseUrl is expected to end
            ' with a slash.
            Dim url As String = server.BaseUrl
            PointSetting(GetType(VelvoLin.WC_Beanstream), "Beanstream_APIServiceURL", url & "scripts/process_transaction.asp")
            PointSetting(GetType(VelvoLin.WC_Beanstream), "Beanstream_BillingChangeAPIServiceURL", url & "scripts/recurring_billing.asp")
            PointSetting(GetType(Belbenix_PayPoint.WC_PayPoint), "Belbenix_PayPoint_PayPointWS_EPayWebService", url & "epay/epaywebservice.asmx")
            ' The live and test settings of each pair get the same address, so a part reaches the
            ' server in either mode.
            PointSetting(GetType(DralaTor.WC_AuthorizeNet), "AuthorizeNet_GatewayURL", url & "gateway/transact.dll")
            PointSetting(GetType(DralaTor.WC_AuthorizeNet), "AuthorizeNet_GatewayTestURL", url & "gateway/transact.dll")
            PointSetting(GetType(DralaTor.WC_AuthorizeNet), "AuthorizeNet_APIServiceURL", url & "soap/v1/Service.asmx")
            PointSetting(GetType(DralaTor.WC_AuthorizeNet), "AuthorizeNet_APIServiceTestURL", url & "soap/v1/Service.asmx")
            ' The variable is set for the whole process and stays in effect for the rest of the
            ' run.
            Environment.SetEnvironmentVariable("AUTHORIZENET_GATEWAY_URL", url & "gateway/transact.dll")
            PointSetting(GetType(FentaVan.WC_PayPal), "PayPal_Environment", url & "nvp")
            PointSetting(GetType(FentaVan.WC_PayPal), "PayPal_TestModeEnvironment", url & "nvp")
            PointSetting(GetType(FentaVan.WC_PayPal), "PayPal_APIURL", url & "nvp")
            Return server
        End Function

        ''' <summary>Sets one value of the part's My.Settings for this run.</summary>
        Private Sub PointSetting(ByVal PartType As Type, ByVal SettingName As String, ByVal Value As String)
            ' Finds the part's generated settings class by name in the part's own assembly. First
            ' throws if that assembly has no such class.
            Dim settingsType As Type = PartType.Assembly.GetTypes().First(Function(t) t.Name = "MySettings")
            ' Default is the shared settings instance, so the change is seen by every later read
            ' in this process.
            Dim settings As Object = settingsType.GetProperty("Default", BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing, Nothing)
            ' Writes through the string indexer, Item(name). Nothing calls Save, so the change
            ' lives in memory for this run only.
            settingsType.GetProperty("Item", New Type() {GetType(String)}).SetValue(settings, Value, New Object() {SettingName})
        End Sub

        ''' <summary>A card transaction as the program fills it before a charge.</summary>
        Public Function NewCardTransaction(ByVal CardNum As String, ByVal Amount As Double) As WelviNo.WC_CreditCardTransaction
            Dim trans As New WelviNo.WC_CreditCardTransaction()
            trans.CardNum = CardNum
            trans.CardType = "Visa"
            trans.CVV2 = "123"
            trans.ValidThruMonth = 12
            ' An expiry two years ahead keeps the card valid whenever the tests run.
            trans.ValidThruYear = Date.Today.Year + 2
            trans.Amount = Amount
            trans.ProcessedBy = "tests"
            trans.CreditCardContactInfo = New WelviNo.WC_CreditCardContactInfo()
            trans.CreditCardContactInfo.FirstName = "Pat"
            trans.CreditCardContactInfo.LastName = "Doe"
            trans.CreditCardContactInfo.Address1 = "1 Main St"
            trans.CreditCardContactInfo.City = "Springfield"
            trans.CreditCardContactInfo.State = "IL"
            trans.CreditCardContactInfo.Zip = "62701"
            trans.CreditCardContactInfo.Country = "US"
            Return trans
        End Function

        ''' <summary>
        ''' ApprovedCard and DeclinedCard differ only in their last digit, so a test can switch
        ''' outcomes without changing anything else in the transaction.
        ''' </summary>
        Public Const ApprovedCard As String = "4111111111111111"
        ''' <summary>Fails the card number check.</summary>
        Public Const DeclinedCard As String = "4111111111111112"

    End Module

End Namespace
