' Connects an accounting package record to QuickBooks Online through a web API client.
' RenewOrAuthorizeQuickBooksOnlineIfNeccessary loads the package and uses its stored token fields,
' and any error from a reconnect attempt, to decide whether a fresh authorization is needed. If
' one is needed it calls DoQuickBooksOnlineAuthorizationWithEmbededBrowser and saves the returned
' credentials back through the package manager. GetCompanies reads company information for a
' package through the same client.
Imports System.Windows
Imports WelviNo
Imports BelreNo
Imports System.Data.SqlClient
Imports SyvaLio
Imports TeltaTia.QuickBooksOnline.Dto

Public Class WC_QuickBooksOnlineHelper

    ''' <summary>
    ''' Requests an authorization URI and lets the user sign in inside a modal browser dialog. It
    ''' copies the code and company ID the dialog captured onto the same token object, then
    ''' exchanges that token for credentials. Returns Nothing when the dialog does not report
    ''' success.
    ''' </summary>
    Public Shared Function DoQuickBooksOnlineAuthorizationWithEmbededBrowser(Optional CallbackUrl = "http://www.something.com/") As QboToken

        Dim webAPIClient As New WebAPIClient()
        Dim token As QboToken = webAPIClient.QuickBooksOnline.GetAuthorizationUri(0)
        Dim qboAuthBrowser As New ucQuickBooksOnlineAuthorizeBrowser(token.AuthorizationUri)

        If qboAuthBrowser.ShowDialog() Then
            token.AuthorizationCode = qboAuthBrowser.AuthCode
            token.CompanyId = qboAuthBrowser.CompanyId

            Return webAPIClient.QuickBooksOnline.ConvertAuthorizationCodeToTokens(token)
        Else
            Return Nothing
        End If

    End Function

    Public Shared Function RenewOrAuthorizeQuickBooksOnlineIfNeccessary(accountingPackageId As Integer) As Boolean

        Dim accountPackageManager As New WC_AccountingPackageManager
        Dim accountingPackage As WC_AccountingPackage = accountPackageManager.GetAccountingPackage(accountingPackageId)

        If Not accountingPackage Is Nothing AndAlso accountingPackage.AccountingPackageID > 0 Then

            ' A package with no stored token always needs a first authorization; the branches
            ' below can only change this for packages that already have one.
            Dim isNewAuth As Boolean = String.IsNullOrWhiteSpace(accountingPackage.QboToken)

            Dim webClient As New WebAPIClient

            If Not String.IsNullOrWhiteSpace(accountingPackage.QboToken) AndAlso Not String.IsNullOrWhiteSpace(accountingPackage.QboTokenSecret) Then
                ' If the user cancels this prompt, isNewAuth stays False and the method still
                ' returns True without re-authorizing.
                If Windows.MessageBox.Show("QuickBooks Online authorization has changed and you need to re-authorize the Desktop Connect integration. Desktop Connect will now launch the authorization process for QuickBooks Online.",  _
                                           "Re-Authorization Required", MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
                    isNewAuth = True
                End If
            ElseIf Not String.IsNullOrWhiteSpace(accountingPackage.QboToken) Then
                ' Token without secret: a successful reconnect leaves isNewAuth False. Error 212
                ' also leaves it False, while 270, 22 and 24 force a new authorization, and any
                ' other platform error propagates to the caller.
                Try
                    webClient.QuickBooksOnline.ReconnectRealm(accountingPackageId)
                Catch pex As PlatformResponseException
                    If pex.ErrorCode = 212 Then
                        isNewAuth = False
                    ElseIf New List(Of Integer)({270, 22, 24}).Contains(pex.ErrorCode) Then
                        isNewAuth = True
                    Else
                        Throw
                    End If
                End Try
            End If

            If isNewAuth Then

                Dim token As QboToken = DoQuickBooksOnlineAuthorizationWithEmbededBrowser()

                ' A Nothing token means the browser dialog did not succeed, so nothing is saved
                ' and the caller gets False.
                If Not token Is Nothing Then
                    accountingPackage.QboToken = token.Token
                    accountingPackage.QboTokenSecret = token.TokenSecret
                    accountingPackage.QboCompanyId = token.CompanyId
                    accountingPackage.AcquiredDate = Date.Now

                    accountPackageManager.Update(accountingPackage, Nothing, Nothing)
                Else
                    Return False
                End If

            End If

            Return True

        End If

        ' Reached only when the package is missing or its ID is not positive.
        Throw New InvalidOperationException(String.Format("Accounting package not found for given ID: {0}", accountingPackageId))

    End Function

    Public Shared Function GetCompanies(accountingPackageId As Integer) As CompanyInfoDto

        Dim webClient As New WebAPIClient

        Return webClient.QuickBooksOnline.GetCompanyInfo(accountingPackageId)

    End Function

End Class
