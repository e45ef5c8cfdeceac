' Hosts an embedded browser that runs an OpenID Connect sign-in against the configured auth
' server. It then uses the returned access token to call the userinfo endpoint and passes a
' positive user number to the login window. On load the form builds the authorize URL, fills the
' license key choices and sets the lite-mode checkbox. When the browser finishes a page on the
' sclogin.aspx redirect, DocumentCompleted reads the page URL through script and hands it to
' ExtractTokensFromUrlAndLogin. The userinfo call reuses _environmentConfig, so
' LoadIdentityServerLoginUI must run before any redirect is handled.
Imports System.Security.Principal
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Reflection
Imports System.Windows.Forms
Imports TeltaTia
Imports BelreNo.WC_ApplicationManager
Imports BeltaNo
Imports BelreNo
Imports SelvaTix.LoginWindowViewModel
Imports System.Net.Http.Formatting
Public Class frmLogin
    ''' <summary>
    ''' Passed unchanged to SuccessfulLogin once a valid user is found.
    ''' </summary>
    Private _version As VersionEnum = VersionEnum.Release
    Private _environmentConfig As New WelviNo.WC_EnvironmentConfig
    ''' <summary>
    ''' Filled by LoadRelatedInstances and bound to the license key dropdown.
    ''' </summary>
    Private mobj_LicKeyCollection As List(Of WelviNo.WC_NameValueValue)
    ''' <summary>
    ''' Set on load and written to by the lite-mode checkbox handler.
    ''' </summary>
    Private _almSettingfileName As String = ""

    Private Sub frmIdentityServerLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run first because it sets _environmentConfig, which the token extraction later
        ' needs for the userinfo URL.
        LoadIdentityServerLoginUI()

        LoadRelatedInstances()
        Dim fi As New IO.FileInfo(Process.GetCurrentProcess.MainModule.FileName)
        ' The file sits beside the running executable. The path must be set before Checked
        ' changes, because that change raises CheckedChanged, which writes to this path.
        _almSettingfileName = fi.Directory.FullName & "\alm.txt"
        If ApplicationInstance.WC_StandardVersion Then
            Me.chkAtlasLiteMode.Checked = True
        Else
            Me.chkAtlasLiteMode.Checked = False
            Me.chkAtlasLiteMode.Visible = False
        End If

        ' The checkbox is hidden in both branches, but its Checked value still decides between the
        ' lite window and the main window after login.
        Me.chkAtlasLiteMode.Visible = False
    End Sub

    Private Sub LoadIdentityServerLoginUI()
        ' The tenant comes from the catalog, lowercased and trimmed, so " Sales " is sent as
        ' acr_values=tenant:sales.
        Dim acr_value As String = ApplicationInstance.InitialCatalog.ToLower.Trim

        Dim environmentManager As New WC_EnvironmentManager
        _environmentConfig = environmentManager.GetEnvironmentConfig

        Dim redirectUri As String = _environmentConfig.BelbenixAuthUrl & "/sclogin.aspx"
        ' The redirect URI is escaped because it is embedded as a query parameter inside the
        ' authorize URL.
        Dim encodedRedirectUri As String = System.Uri.EscapeDataString(redirectUri)
        ' Asking for a token response type returns the tokens in the URL fragment, which is why
        ' the extraction step looks for '#'.
        Dim url As String = _environmentConfig.BelbenixAuthUrl & "/connect/authorize?client_id=YOUR_CLIENT_ID&redirect_uri=" & encodedRedirectUri & "&prompt=login&response_type=code%20id_token%20token&scope=InternalWebApi%20PublicWebApi%20openid&state=177&nonce=212&acr_values=tenant:" & acr_value
        Me.Text = Me.Text & " (" & _environmentConfig.BelbenixAuthUrl & ")"
        wbBrowser.Navigate(url)
    End Sub

	''' <summary>
	''' Writes only when the EnableLoginLogging app setting converts to True. The file is appended
	''' to and closed on every call. A setting that won't convert, or a write failure, ends in a
	''' message box instead of an exception.
	''' </summary>
	Private Sub Log(message As String)
		Try
			Dim enableLoggingValue As Boolean = False
			If System.Configuration.ConfigurationManager.AppSettings("EnableLoginLogging") IsNot Nothing Then
				enableLoggingValue = System.Configuration.ConfigurationManager.AppSettings("EnableLoginLogging")
			End If

			If enableLoggingValue Then
				Dim logFile As String = ApplicationInstance.ApplicationFolder.FullName & "\LoginLog.txt"
				Using writer As System.IO.StreamWriter = New System.IO.StreamWriter(logFile, True)
					writer.WriteLine(message)
				End Using
			End If
		Catch ex As Exception
			MessageBox.Show("Logging error.  " & ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Runs only for sclogin.aspx URLs. On success it hides this form, opens the login window and
	''' closes this form in Finally. On failure it shows a message and reloads the sign-in page so
	''' the user can retry.
	''' </summary>
	Private Sub ExtractTokensFromUrlAndLogin(url As String)
		Dim closeFormOnExit As Boolean = False

		Try
			If url.ToLower.Contains("sclogin.aspx") Then
				Log("Url of interest found")
				If url.Contains("#") Then
					Log("Url contains #")

					' Turns the fragment into a query string so the helper can parse it. For
					' example, "x/sclogin.aspx#access_token=abc&state=177" becomes
					' "x/sclogin.aspx?access_token=abc&state=177".
					url = url.Replace("#", "?")

					'Extract token
					Log("Extracting access_token")
					Dim access_token As String = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("access_token", WC_QueryStringHelper.ExpectedType.StringType, url)
					Log("access_token " & If(String.IsNullOrEmpty(access_token), "missing", "received"))

					Dim adfsUserInfoEndpoint As String = _environmentConfig.BelbenixAuthUrl & "/connect/userinfo"
                    Log("Atempting to obtain user info from " & adfsUserInfoEndpoint)

                    Dim client = New HttpClient()
					client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
					client.DefaultRequestHeaders.Add("Authorization", "Bearer " & access_token)
					client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/5.0")

					' The calls use .Result, so the UI thread blocks until the userinfo response
					' and its body arrive.
					Dim userInfoResponse As HttpResponseMessage = client.GetAsync(adfsUserInfoEndpoint).Result
					Log("Response returned")
					Dim jsonResponse As String = userInfoResponse.Content.ReadAsStringAsync().Result
					Log("JSON Response is " & jsonResponse)

					Dim userInfoObject = WC_JSONUtilities.GetObject(Of WelviNo.WC_UserInfoResponse)(jsonResponse)

					Dim validuserfound As Boolean = False
					Dim userIdentityFound As Boolean = False
					Dim userIdentity As String = ""
					Dim userName As String = ""

					If userInfoObject IsNot Nothing Then
						If userInfoObject.sub IsNot Nothing Then
							userIdentityFound = True
							userIdentity = userInfoObject.sub
						End If

						If userInfoObject.name IsNot Nothing Then
							userName = userInfoObject.name
						End If

						' Only a present, positive user number counts as success. sub and name are
						' used only to build the failure message.
						If userInfoObject.pelnovel_usernum IsNot Nothing Then
							Dim pelnovel_usernum As Integer = userInfoObject.pelnovel_usernum
							Log("User found " & userInfoObject.pelnovel_usernum)
							If pelnovel_usernum > 0 Then
								Dim wdfd As New WC_DependencyFileDownload
								wdfd.UpdateBelbenixStartFileIfNecessary()

								Log("Calling set valid user")
								WC_UserManager.SetValidUser(pelnovel_usernum, ApplicationInstance)
								' The form is hidden while the login window opens. Finally makes
								' it visible again before closing it.
								Me.Visible = False
								Dim loginWindow As New LoginWindow
								If chkAtlasLiteMode.Checked Then
									Log("Loading lite window")
									loginWindow.SuccessfulLogin(_version, True, True)
								Else
									Log("Loading main window")
									loginWindow.SuccessfulLogin(_version, True, False)
								End If
								closeFormOnExit = True
								validuserfound = True
							End If
						End If
					End If

					If Not validuserfound Then
						Dim sMessage As String = ""

						' With no sub claim the message blames the credentials. Otherwise it names
						' the identity that the server did recognise.
						If Not userIdentityFound Then
							sMessage = "User not authorized. Please verify your username and password."
						Else
							sMessage = userIdentity & " " & userName & " is not a valid back office user."
						End If


						Log(sMessage)
						MessageBox.Show(sMessage, "Message")
						LoadIdentityServerLoginUI()

					End If
				Else
					' Without a fragment no token can be read, so the user only sees the returned
					' URL.
					Dim sMessage As String = "URL # was not found in the return url " & url
					Log(sMessage)
					MessageBox.Show(sMessage, "Message")
				End If
			End If

		Catch ex As Exception
			Log(ex.Message)
			MessageBox.Show(ex.Message)
		Finally
			' Runs on every path, including exceptions. closeFormOnExit is true only after
			' SuccessfulLogin has returned.
			Me.Visible = True
			If closeFormOnExit Then
				Log("Closing")
				Me.Close()
			End If

		End Try

	End Sub


    Private Sub wbBrowser_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbBrowser.DocumentCompleted
        Try
			'Authenticate response
			Log("Checking for url of interest")
			' Reset-password pages are excluded even when their URL also contains sclogin.aspx.
			If e.Url.ToString.ToLower.Trim.Contains("sclogin.aspx") AndAlso Not e.Url.ToString.ToLower.Trim.Contains("resetpassword.aspx") Then
				Log("Invoking extraction script")

                ' The URL comes from the page's getUrl script rather than from e.Url. If the
                ' script returns Nothing, ToString throws, and the Catch below reports it.
                Dim url As String = wbBrowser.Document.InvokeScript("getUrl").ToString
                Log("Url found " & url)
                ExtractTokensFromUrlAndLogin(url)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' When related license keys exist, a dropdown shows Name and yields Value2. With an empty
    ''' list, the free-text box is shown instead.
    ''' </summary>
    Private Sub LoadRelatedInstances()
		Try
			Dim welranoUtilities As New WC_WelraNoUtilities

			'Get License Keys
            mobj_LicKeyCollection = New List(Of WelviNo.WC_NameValueValue)(welranoUtilities.GetRelatedDatabaseLicenseKeys(ApplicationInstance.WC_Corp_ProfileID))
			If mobj_LicKeyCollection.Count > 0 Then
				ddLicenseKey.DataSource = mobj_LicKeyCollection
				ddLicenseKey.DisplayMember = "Name"
				ddLicenseKey.ValueMember = "Value2"
				ddLicenseKey.Visible = True
				txtLicKey.Visible = False
			Else
				ddLicenseKey.Visible = False
				txtLicKey.Visible = True
			End If

		Catch ex As Exception
            MessageBox.Show(ex.Message)
		End Try
	End Sub

	Private Sub ApplyLicenseKeyChange()
		Try
			Dim licensekey As String = ""
			Dim LicenseKeyFileName As String = ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"

			' Normally only one of the dropdown and the text box is visible. If both are, the text
			' box value wins because it is read last.
			If ddLicenseKey.Visible AndAlso ddLicenseKey.SelectedItem IsNot Nothing Then
                licensekey = CType(ddLicenseKey.SelectedItem, WelviNo.WC_NameValueValue).Value2
			End If

			If txtLicKey.Visible = True Then
				licensekey = txtLicKey.Text
			End If


			' Keys shorter than 10 characters are rejected before any validation call. For
			' example, a 9-character key gets "The License Key is invalid."
			If licensekey.Length >= 10 Then
				Dim welranoUtilities As New WC_WelraNoUtilities

				If welranoUtilities.IsValidLicenseKey(licensekey) = True Then
					' Overwrites LicKey.txt with the key before the restart, so the new instance
					' reads the key from that file.
					My.Computer.FileSystem.WriteAllText(LicenseKeyFileName, licensekey, False)
                    WC_WPFDisplayMessage.DisplayInformationMessage("BelbeNix Connect will now restart to apply your License Key changes.", "License Key Change")
                    ' Under a debugger no new instance is started, but the process still exits.
                    ' WaitForInputIdle holds the exit until the new instance can accept input.
                    If Not Debugger.IsAttached Then
                        Dim newProcess = Process.Start(IO.Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName) & "\SelvaTix.exe")
                        newProcess.WaitForInputIdle()
                    End If
                    Environment.Exit(0)

                Else
					MessageBox.Show("The License Key entered is not valid.", "Error")
				End If
			Else
                MessageBox.Show("The License Key is invalid.", "Error")
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub

	Private Sub btnApplyLicenseKey_Click(sender As Object, e As EventArgs) Handles btnApplyLicenseKey.Click
		ApplyLicenseKeyChange()
	End Sub

	''' <summary>
	''' Overwrites alm.txt with "True" or "False". This also happens when Load sets Checked.
	''' </summary>
	Private Sub chkAtlasLiteMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkAtlasLiteMode.CheckedChanged
		Try
			My.Computer.FileSystem.WriteAllText(_almSettingfileName, chkAtlasLiteMode.Checked.ToString, False)
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub
End Class
