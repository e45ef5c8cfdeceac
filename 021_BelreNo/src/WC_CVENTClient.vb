' Web service client whose outgoing HTTP requests use HTTP/1.0 with keep-alive switched off.
Imports BelreNo.ws_CVENT


Public Class WC_CVENTClient
    Inherits ws_CVENT.V200611


    Protected Overrides Function GetWebRequest(uri As Uri) As System.Net.WebRequest
        Dim lRequest As System.Net.HttpWebRequest = CType(MyBase.GetWebRequest(uri), System.Net.HttpWebRequest)
        ' Each call opens its own connection, which closes after the response.
        lRequest.KeepAlive = False
        lRequest.ProtocolVersion = Net.HttpVersion.Version10
        Return CType(lRequest, System.Net.WebRequest)
    End Function

End Class
