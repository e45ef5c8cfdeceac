' Checks a user's captcha answer against Google's reCAPTCHA verify service by building a
' query-string URL and reading the service's plain-text reply.
Imports System.Net.Mail

Public Class WC_CaptchaManager
    Inherits WC_DataManagerBase

    Public Function ValidateCaptchaResponse(ByVal strRemoteIP As String, ByVal strChallenge As String, ByVal strResponse As String) As Boolean
        Dim blnReturn As Boolean = False

        Try
            Dim strPrivateKey As String = "YOUR_RECAPTCHA_PRIVATE_KEY"
            ' The nested calls append parameters innermost first, so the query order is
            ' privatekey, remoteip, challenge, response.
            Dim strGoogleCaptchaURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_QueryStringHelper.AppendQueryStringParameterToURL("http://www.google.com/recaptcha/api/verify", "privatekey", strPrivateKey), "remoteip", strRemoteIP), "challenge", strChallenge), "response", strResponse)
            WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(strGoogleCaptchaURL)

            Dim strReturnValue As String = WC_WebUtilities.GetHTMLFromURL(strGoogleCaptchaURL, False, "Mozilla/4.0")
            ' Only a reply beginning with true counts as valid, and any other text yields False.
            blnReturn = strReturnValue.StartsWith("true")
        Catch ex As Exception
            Throw ex
        End Try

        Return blnReturn
    End Function

End Class
