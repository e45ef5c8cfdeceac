' A browser control loads a secure tokenizer page and exposes a listener object to that page's
' script. The page calls PassResponse with JSON, and its "message" value becomes the token that
' GetCardConnectTokenizedCreditCardNumber later returns. The Load handler creates the listener
' before SetupTokenizer attaches it.
Imports System
Imports System.Web
Imports BelreNo
''' <summary>
''' COM visibility lets the page's script reach this object through ObjectForScripting.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> Public Class TokenizerInputListener

    Public Event TokenPassed As EventHandler

    Public Token As String

    Public Function PassResponse(ByVal responeJson As String)

        Dim ResponseObj As Newtonsoft.Json.Linq.JObject = WC_JSONUtilities.GetObject(responeJson, True)

        ' A missing or blank message clears the token without raising TokenPassed.
        If ResponseObj("message") IsNot Nothing AndAlso Not (String.IsNullOrWhiteSpace(ResponseObj("message").ToString)) Then
            Me.Token = ResponseObj("message").ToString
            RaiseEvent TokenPassed(Me, New EventArgs)
        Else
            Me.Token = ""

        End If

    End Function

End Class

Public Class ucCardConnectTokenizer
    Dim _token As Object = ""

    Private WithEvents mobj_tokenizer As TokenizerInputListener
    Public Function GetCardConnectTokenizedCreditCardNumber() As String
        ' Before any response arrives, Token is still Nothing.
        Me._token = mobj_tokenizer.Token
        Return _token
    End Function


    Private Sub ucCardConnectTokenizer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mobj_tokenizer = New TokenizerInputListener
        SetupTokenizer()
    End Sub

    Public Sub SetupTokenizer()
        Dim objsysurlmgr As New WC_SystemURLManager
        Dim strTokenizerURL As String = objsysurlmgr.GetWCPagesFolderPath_Secure + "/WCEcommerce/CardConnectTokenizer.aspx"
        ' For a non-absolute URL, nothing is loaded and the listener stays unattached.
        If WC_URLUtilities.IsValidAbsoluteURL(strTokenizerURL) Then
            Me.tokenizerBrowser.Url = New Uri(strTokenizerURL)
            Me.tokenizerBrowser.ObjectForScripting = mobj_tokenizer
        End If

    End Sub

End Class
