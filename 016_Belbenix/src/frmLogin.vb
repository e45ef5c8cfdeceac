' Reads a license key from LicKey.txt in the startup folder and asks a web service for that
' customer's settings. It copies each returned column onto the shared
' WC_ApplicationManager.ApplicationInstance and saves it. LogOn then compares the rows in
' UsersLoggedIn with the licensed user count, checks the typed credentials against Users, inserts
' a session row and opens frmMain. mbol_ConfigFileLoaded links the two steps: if LoadConfig failed
' during Load, LogOn runs it again before touching the database. Closing the form deletes the
' current user's session rows, unless a license key change caused the close, and always exits the
' application.
Imports BelreNo
Imports Xceed.Grid

Public Class frmLogin
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Set by cmdApply_Click just before it closes the form, so that frmLogin_Close keeps the
    ''' session row in UsersLoggedIn.
    ''' </summary>
    Private mbol_ChangingLicKey As Boolean = False
    Private mbol_WCLOaderExists As Boolean = False
    Private mint_WCLOaderProcessID As Integer = 0
    ''' <summary>
    ''' Becomes True only when LoadConfig gets through every step without an exception. While it
    ''' stays False, LogOn calls LoadConfig again before any database work.
    ''' </summary>
    Private mbol_ConfigFileLoaded As Boolean = False

    ''' <summary>
    ''' The shared constructor runs once, before the class is first used, so the handler and the
    ''' cultures are in place before any instance loads. Because it catches everything and does not
    ''' rethrow, a failure here is logged and shown but the class stays usable.
    ''' </summary>
    Shared Sub New()
        Try

            ' Application.ThreadException receives exceptions that escape UI event handlers on
            ' this thread, so they reach GlobalErrorHandler instead of the default Windows Forms
            ' dialog.
            AddHandler Application.ThreadException, AddressOf GlobalErrorHandler
            ' Fixing both cultures to en-US sets how Now.ToString and later conversions format and
            ' parse text on this thread, including the LoggedInAt text that LogConnection inserts.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = "frmLogin"
            err.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString(), "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the base exception of any unhandled UI-thread exception and then lets the application
    ''' keep running. The error is recorded through IG_Error and the application exits only when
    ''' showing that first message itself throws.
    ''' </summary>
    Public Shared Sub GlobalErrorHandler(ByVal sender As Object, ByVal t As Threading.ThreadExceptionEventArgs)
        Try
            ' Unhanded Exceptions	
            Dim msg As String = "SyvaTix has encountered the following exception:" + vbNewLine & t.Exception.GetBaseException().ToString()
            MessageBox.Show(msg, "SyvaTix Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = "frmLogin"
            err.RecordError()
            MessageBox.Show("Unhandle Thread Exception", "Thread Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the grid library's license key before any grid control can be created. It fixes the
    ''' collapsed window size, which chkCurrentUsers_CheckedChanged restores when unchecked. It then
    ''' loads the configuration and raises the form. The catch rethrows, so failures go to the
    ''' caller rather than being handled here.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Licenser.LicenseKey = IG_Xceed.GridLicenseKey
            Me.Size = New System.Drawing.Size(272, 406)
            LoadConfig()
            BringFormToFront()
            Me.ShowInTaskbar = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub LoadConfig()
        Try
            ' The key file must sit in the folder the executable started from. If it is missing,
            ' the exception below goes straight to the outer catch, which offers frmConnections.
            Dim QL_License As String = System.Windows.Forms.Application.StartupPath.ToString & "\LicKey.txt"
            Dim File As New System.IO.FileInfo(QL_License)
            Dim LicKeySTR As String = ""

            ' Check to see if the License key file exists that belbenix Office can read from
            If Not (File.Exists) Then
                Throw New Exception("License Key File Not Found")
            End If

            ' If the license key exists read it, and output it to a text box
            LicKeySTR = My.Computer.FileSystem.ReadAllText(QL_License).Trim
            ' The trimmed key is shown in the text box so it can be edited and written back by
            ' cmdApply_Click.
            Me.txtLicenseKey.Text = LicKeySTR
            Dim locator As New IG_WebserviceLocator
            ' The service is tried first with SetWebServiceURLs(False). The fallback below
            ' switches to True, and the call near the end switches back to False.
            locator.SetWebServiceURLs(False)
            Dim ds As DataSet

            ' If the first GetWCSettings call fails for any reason, the same call is repeated
            ' after SetWebServiceURLs(True). An exception from that second attempt propagates
            ' unchanged to the outer catch.
            Try
                ds = WC_ApplicationManager.ApplicationInstance.WCInternalService.GetWCSettings(LicKeySTR, "evrator_request")
            Catch web1ex As Exception

                Try
                    locator.SetWebServiceURLs(True)
                    ds = WC_ApplicationManager.ApplicationInstance.WCInternalService.GetWCSettings(LicKeySTR, "evrator_request")
                Catch web2ex As Exception
                    Throw web2ex
                End Try
                Throw New Exception("There was an error trying to connect to the web service located at " & WC_ApplicationManager.ApplicationInstance.WCInternalService.Url & ".  " & vbCrLf & vbCrLf & "Details:  " & web1ex.Message)
            End Try

            ' Only the first row of the first table is read. A response with no tables or no rows
            ' throws an index exception, which lands in the outer catch.
            Dim dt As DataTable = ds.Tables(0)
            Dim dr As System.Data.DataRow = dt.Rows(0)

            ' Set data connection information
            ' Database Serve, Initial Catalog, Username, Password, CustomerID, UserLicenses 
            WC_ApplicationManager.ApplicationInstance.ConnectionString = "server=tcp:" & dr.Item("DatabaseServer").ToString.Trim & ";initial catalog=" & dr.Item("InitialCatalog").ToString.Trim & ";user id=" & dr.Item("Username").ToString.Trim & ";password=" & dr.Item("Pass").ToString.Trim & ";Connect Timeout=360" ' Logon Information

            ' Assembly Information
            WC_ApplicationManager.ApplicationInstance.AssemblyURL = dr.Item("AssemblyURL_2").ToString.Trim 'Top/Parent folder containing the .dlls.

            ' Only licence key has the customerid
            WC_ApplicationManager.ApplicationInstance.ClientID = CInt(dr.Item("CustomerID")) 'Unique Client ID.

            ' Set Database Information
            WC_ApplicationManager.ApplicationInstance.EmailServer = dr.Item("EmailServer").ToString.Trim ' Client-specific Internal SMTP Server (IP address).
            ' Host and InitialCatalog repeat the DatabaseServer and InitialCatalog values already
            ' placed in the connection string. InitialCatalog is also what IG_Error records as
            ' DBName from here on.
            WC_ApplicationManager.ApplicationInstance.Host = dr.Item("DatabaseServer").ToString.Trim 'IP address of the SQL server which has the client's database.
            WC_ApplicationManager.ApplicationInstance.InitialCatalog = dr.Item("InitialCatalog").ToString.Trim 'SQL database for client.
            WC_ApplicationManager.ApplicationInstance.LicKey = dr.Item("LicKey").ToString.Trim 'Licence Key provided by the vendor.
            WC_ApplicationManager.ApplicationInstance.MessengerPort = dr.Item("MessengerPort").ToString.Trim 'SocketIO TCP port
            WC_ApplicationManager.ApplicationInstance.MessengerServer = dr.Item("MessengerServer").ToString.Trim 'SocketIO web address
            WC_ApplicationManager.ApplicationInstance.Password = dr.Item("Pass").ToString.Trim
            ' CInt and CBool throw on DBNull or unconvertible values. Each column read here
            ' without a Contains check must be present and non-null, or the whole load fails into
            ' the catch with mbol_ConfigFileLoaded still False.
            WC_ApplicationManager.ApplicationInstance.UserLicenses = CInt(dr.Item("UserLicenses"))
            WC_ApplicationManager.ApplicationInstance.Username = dr.Item("UserName").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.WebRoot = dr.Item("WebRoot").ToString.Trim

            WC_ApplicationManager.ApplicationInstance.WebServerDirectory = dr.Item("WebServerDirectory").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPRoot = dr.Item("FTPRoot").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPRoot2 = dr.Item("FTPRoot2").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder = dr.Item("FTPPathFromRootToCALLANIXFolder").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2 = dr.Item("FTPPathFromRootToCALLANIXFolder2").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPUsername = dr.Item("FTPUsername").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPUsername2 = dr.Item("FTPUsername2").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPPassword = dr.Item("FTPPassword").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPPassword2 = dr.Item("FTPPassword2").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.FTPUseSSL = CBool(dr.Item("FTPUseSSL"))
            WC_ApplicationManager.ApplicationInstance.FTPUseSSL2 = CBool(dr.Item("FTPUseSSL2"))

            ' Client-Specific Feature Enablements
            WC_ApplicationManager.ApplicationInstance.EntityManagementEnabled = CBool(dr.Item("EntityManagement"))

            ' Maximum number of entities that the AdminDirectory is allowed to manage (default is 1)
            WC_ApplicationManager.ApplicationInstance.EntityManagementMaxEntities = CInt(dr.Item("MaxEntitiesToManage"))

            WC_ApplicationManager.ApplicationInstance.CMS = CBool(dr.Item("CMS"))
            WC_ApplicationManager.ApplicationInstance.eCommerce = CBool(dr.Item("eCommerce"))
            ' Stored inverted: a FullWC value of True gives IsLegacyClient = False, and False
            ' gives True.
            WC_ApplicationManager.ApplicationInstance.IsLegacyClient = Not (CBool(dr.Item("FullWC")))

            ' External Module Availability
            WC_ApplicationManager.ApplicationInstance.Directory = CBool(dr.Item("Directory"))
            WC_ApplicationManager.ApplicationInstance.Calendar = CBool(dr.Item("Calendar"))
            WC_ApplicationManager.ApplicationInstance.ENews = CBool(dr.Item("ENews"))
            WC_ApplicationManager.ApplicationInstance.ReportWriter = CBool(dr.Item("ReportWriter"))
            WC_ApplicationManager.ApplicationInstance.ProjectManagement = CBool(dr.Item("ProjectManagement"))
            WC_ApplicationManager.ApplicationInstance.Committees = CBool(dr.Item("Committees"))
            WC_ApplicationManager.ApplicationInstance.Survey = CBool(dr.Item("Survey"))

            ' Server 1 Information
            WC_ApplicationManager.ApplicationInstance.ROSqlUsername = dr.Item("ROSqlUsername").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.ROSqlPassword = dr.Item("ROSqlPassword").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.SLL_HTTP_URL = dr.Item("SSL_HTTP_URL").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL = dr.Item("SSL_HTTPS_URL").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderFTPRoot = dr.Item("Server1_SharedFolderFTPRoot").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderPathFromRootToSharedDirectory = dr.Item("Server1_SharedFolderPathFromRootToSharedDirectory").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderFTPUsername = dr.Item("Server1_SharedFolderFTPUsername").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderFTPPassword = dr.Item("Server1_SharedFolderFTPPassword").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderLocalPath = dr.Item("Server1_SharedFolderLocalPath").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath = dr.Item("Server1_SharedFolderHTTPPath").ToString.Trim

            ' Server 2 Information  
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderFTPRoot = dr.Item("Server2_SharedFolderFTPRoot").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderPathFromRootToSharedDirectory = dr.Item("Server2_SharedFolderPathFromRootToSharedDirectory").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderFTPUsername = dr.Item("Server2_SharedFolderFTPUsername").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderFTPPassword = dr.Item("Server2_SharedFolderFTPPassword").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderLocalPath = dr.Item("Server2_SharedFolderLocalPath").ToString.Trim
            WC_ApplicationManager.ApplicationInstance.Server2_SharedFolderHTTPPath = dr.Item("Server2_SharedFolderHTTPPath").ToString.Trim

            ' Optional Modules
            WC_ApplicationManager.ApplicationInstance.CapWiz = CBool(dr.Item("CapWiz"))
            WC_ApplicationManager.ApplicationInstance.ZipCodeLookup = CBool(dr.Item("ZipCodeLookup"))
            WC_ApplicationManager.ApplicationInstance.Zip4Lookup = CBool(dr.Item("Zip4Lookup"))

            'Versioning
            If dt.Columns.Contains("WC_StandardVersion") Then
                ' From here on, each column is optional. A property is assigned only when the
                ' returned table has that column; when the column is absent, the property keeps
                ' whatever value the application instance already held.
                WC_ApplicationManager.ApplicationInstance.WC_StandardVersion = CBool(dr.Item("WC_StandardVersion"))
            End If
            If dt.Columns.Contains("WC_Corp_ProfileID") Then
                WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID = CInt(dr.Item("WC_Corp_ProfileID"))
            End If


            If dt.Columns.Contains("WebsiteRootIsCALLANIXFolder") Then
                WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = CBool(dr.Item("WebsiteRootIsCALLANIXFolder"))
            End If

            If dt.Columns.Contains("Blog") Then
                WC_ApplicationManager.ApplicationInstance.Blog = CBool(dr.Item("Blog"))
            End If

            If dt.Columns.Contains("SocialNetwork") Then
                WC_ApplicationManager.ApplicationInstance.SocialNetwork = CBool(dr.Item("SocialNetwork"))
            End If

            If dt.Columns.Contains("URLManagement") Then
                WC_ApplicationManager.ApplicationInstance.URLManagement = CBool(dr.Item("URLManagement"))
            End If

            If dt.Columns.Contains("SEODirectory") Then
                WC_ApplicationManager.ApplicationInstance.SEODirectory = CBool(dr.Item("SEODirectory"))
            End If

            If dt.Columns.Contains("CMS2") Then
                WC_ApplicationManager.ApplicationInstance.CMS2 = CBool(dr.Item("CMS2"))
            End If

            If dt.Columns.Contains("UsesBeta") Then
                WC_ApplicationManager.ApplicationInstance.UsesBeta = CBool(dr.Item("UsesBeta"))
            End If

            If dt.Columns.Contains("BetaVersion") Then
                WC_ApplicationManager.ApplicationInstance.BetaVersion = dr.Item("BetaVersion").ToString.Trim
            End If

            If dt.Columns.Contains("LegacyDirectory") Then
                WC_ApplicationManager.ApplicationInstance.LegacyDirectory = CBool(dr.Item("LegacyDirectory"))
            End If

            If dt.Columns.Contains("ToolboxFramework") Then
                WC_ApplicationManager.ApplicationInstance.ToolboxFramework = CBool(dr.Item("ToolboxFramework"))
            End If

            ' Switches back to the False URL setting after loading, so later service calls use it
            ' even when the fallback above had switched to True.
            locator.SetWebServiceURLs(False)

            ' Save configuration
            WC_ApplicationManager.ApplicationInstance.Save()
            ' After the settings are saved, the path of the per-user roaming-and-local
            ' configuration file is written to UserConfigLocation.txt in the startup folder. The
            ' False argument overwrites any previous content.
            My.Computer.FileSystem.WriteAllText(System.Windows.Forms.Application.StartupPath + "\UserConfigLocation.txt",
                                                System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath, False)
            ' Reached only when every step above succeeded. A later LogOn then skips reloading.
            mbol_ConfigFileLoaded = True

        Catch ex As Exception
            ' On any failure, the error is recorded and shown, and frmConnections opens modally.
            ' If that dialog returns OK, this form is hidden and frmMain opens at once through
            ' ShowInSelvaTix, without the license count or credential checks in LogOn.
            ' mbol_ConfigFileLoaded stays False in that case.
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If

            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show("There was an error trying to intialize SyvaTix.  Please verify that the current connection information is correct." & vbCrLf & vbCrLf & ex.Message, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Dim frm As New frmConnections
            Me.AddOwnedForm(frm)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
                Dim frmMain As New frmMain
                frmMain.ShowInSelvaTix()
            End If
        End Try

        ' This block runs whether or not the configuration step succeeded, so it queries with
        ' whatever connection settings the instance currently holds. A failure here is only
        ' recorded and shown.
        Try
            Dim data As New IG_Data("")
            ' The organisation name comes from a single scalar query on AssociationInfo and is
            ' converted with ToString.
            Me.lblOrgName.Text = data.ExecuteScalarCommand("Select OrgName From AssociationInfo", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            data.Dispose()

            ' Refreshes the license usage label and then sets the disconnect button from the key
            ' prefix, both using the settings just loaded.
            GetUsersLoggedInLabelText()
            CheckToAllowDissconnectingOfSessions()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        LogOn()
    End Sub

    ''' <summary>
    ''' The disconnect button is enabled only when the first character of the LicKey returned by the
    ''' service is "A". ToUpper makes "a" count too. Any other first character, or an exception,
    ''' leaves the button disabled or unchanged.
    ''' </summary>
    Private Sub CheckToAllowDissconnectingOfSessions()
        Try
            Dim tstrLicenseCode As String = Microsoft.VisualBasic.Left(WC_ApplicationManager.ApplicationInstance.LicKey, 1).ToUpper
            If tstrLicenseCode = "A" Then
                Me.cmdDissconnect.Enabled = True
            Else
                Me.cmdDissconnect.Enabled = False
            End If
        Catch ex As Exception
            'Do ntohing just leave disconnect user button as is
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole login. The progress bar is shown and the input group disabled first, and
    ''' DoEvents lets them repaint before the blocking database and service work starts.
    ''' </summary>
    Friend Sub LogOn()
        Dim pb As New IG_ProgressBar

        pb.ShowProgressBar()
        Me.gbLoginInfo.Enabled = False
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Retries the configuration when it failed during Load. If it fails again, LoadConfig
            ' handles the error itself, and the queries below then run with whatever connection
            ' settings the instance currently holds.
            If mbol_ConfigFileLoaded = False Then
                LoadConfig()
            End If

            ' A failed dependency download is recorded and shown but does not stop the login.
            ' Execution continues with the session checks.
            Try
                Dim DFD As New IG_DependencyFileDownload
                DFD.GetFiles()

            Catch ex As Exception
                Dim err As New IG_Error
                err.ErrorDate = Now.ToString()
                err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace()
                err.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    err.InnerException = ex.InnerException.ToString()
                End If
                err.FormName = Me.Name
                err.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try

            Dim data As New IG_Data("")
            Dim tintCount As Integer = 0
            Dim tintNumberOfLicenses As Integer = WC_ApplicationManager.ApplicationInstance.UserLicenses
            Dim tbolUserIsAlreadyLoggedOn As Boolean = False
            Dim tintUserNumAlreadyLogged As Integer = 0

            ' Determine if there are licenses available for the current user connecting
            data.OpenDataReader("Select Username, Usernum From UsersLoggedIn")
            ' Counts every session row. It also remembers the UserNum of a row whose name matches
            ' the typed username, ignoring case and surrounding spaces. If several rows match, the
            ' last one read wins.
            While data.DataReader.Read = True
                If data.DataReader.GetString(0).ToUpper.Trim = Me.txtUsername.Text.ToUpper.Trim Then
                    tbolUserIsAlreadyLoggedOn = True
                    tintUserNumAlreadyLogged = data.DataReader.GetInt32(1)
                End If

                tintCount = tintCount + 1
            End While
            data.CloseDataReader()
            Me.lblUserCount.Text = tintCount.ToString & " out of " & tintNumberOfLicenses.ToString & " User Licenses are currently in use"

            ' If the user is currently already logged in, dissconnect them
            If tbolUserIsAlreadyLoggedOn = True Then
                ' The earlier session for this name is deleted, but tintCount was taken before the
                ' delete, so that row still counts below. Example: with 5 licenses and 5 rows
                ' including this user's, 5 <= 5 refuses the login even though the row is gone.
                DissconnectUser(tintUserNumAlreadyLogged)
            End If

            ' If there are no licenses available then stop
            If tintNumberOfLicenses <= tintCount Then
                ' The limit is reached when the count equals or exceeds the licenses. With 10
                ' licenses, 10 rows refuse the login and 9 rows let it proceed.
                MessageBox.Show("There are " & tintCount.ToString & " logged into the system.  You are licensed for " & tintNumberOfLicenses & " users.  Please contact your vendor for more licenses", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' This early exit skips the normal exit path, so the input group, progress bar and
                ' cursor are restored here.
                Me.gbLoginInfo.Enabled = True
                pb.CloseProgressBar()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Validate they have entered the correct username and password 
            data.OpenDataReader("Select * From Users Where Inactive = 0 And Username = '" & Me.txtUsername.Text.Replace("'", "''") & "' AND Pass = '" & Me.txtPassword.Text.Replace("'", "''") & "'")
            ' Single quotes in the typed username and password are doubled before they are placed
            ' in the SQL text. Only rows with Inactive = 0 can match.
            Dim tintRowCount As Integer = 0

            ' Each matching row overwrites the user fields on the application instance and saves
            ' them. With several matches, the values of the last row read remain.
            While data.DataReader.Read
                tintRowCount = tintRowCount + 1
                WC_ApplicationManager.ApplicationInstance.WC_Username = data.DataReader.Item("UserName").ToString
                WC_ApplicationManager.ApplicationInstance.WC_UserNum = CInt(data.DataReader.Item("UserNum"))

                WC_ApplicationManager.ApplicationInstance.WC_UserNum = CInt(data.DataReader.Item("UserNum"))
                WC_ApplicationManager.ApplicationInstance.WC_FullName = data.DataReader.Item("FullName").ToString
                WC_ApplicationManager.ApplicationInstance.WC_LevelCode = data.DataReader.Item("LevelCode").ToString
                WC_ApplicationManager.ApplicationInstance.WC_Username = data.DataReader.Item("UserName").ToString
                WC_ApplicationManager.ApplicationInstance.WC_Password = data.DataReader.Item("Pass").ToString
                WC_ApplicationManager.ApplicationInstance.Save()
            End While
            data.CloseDataReader()

            If tintRowCount > 0 Then
                'Log in was a success open the main menu or foot prints
                LoadRemoteApp()
                ' The main form receives the user number first, in LoadRemoteApp. Only then is the
                ' session row inserted, with the current time as text in the en-US format set by
                ' the shared constructor.
                LogConnection(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_UserNum, Now.ToString)
                pb.CloseProgressBar()
                ' The form is hidden rather than closed because closing it runs frmLogin_Close,
                ' which deletes the session row and exits the application.
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False

                ' If the Client is corp, check if any invoice messages need to be shown to the user

                Try
                    ' Any exception from the invoice message check or its dialog is swallowed, so
                    ' a completed login is never undone by it.
                    Dim PELNOVELUtilities As New IG_WelraNoUtilities
                    If PELNOVELUtilities.ClientHasInvoiceMessages Then
                        Dim PELNOVELDialogue As New frmPELNOVELDialog
                        PELNOVELDialogue.ShowDialog()
                    End If
                Catch
                End Try
            Else
                'Log in failed let the user know that they need to enter a valid username and password
                MessageBox.Show("Your username and password are not valid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A failed login clears only the password and re-enables the inputs, leaving the
                ' username ready to retry.
                Me.txtPassword.Text = ""
                Me.gbLoginInfo.Enabled = True
                pb.CloseProgressBar()
            End If
            ' Disposed only on the paths that reach here. An exception jumps to the catch instead.
            data.Dispose()

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name

            err.RecordError()

            MessageBox.Show("Error Message:" & vbCr & ex.Message.ToString & vbCr & vbCr & vbCr & "More Details:" & vbCr & ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK)
        End Try
        ' Runs after both the try and the catch, so the cursor is reset whenever LogOn does not
        ' leave early.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inserts one session row. The user number is written as quoted text, and DateLoggedIn is
    ''' inserted as the string it was given. The catch rethrows, so failures go back to LogOn's
    ''' outer catch.
    ''' </summary>
    Private Sub LogConnection(ByVal Username As String, ByVal Usernum As Integer, ByVal DateLoggedIn As String)
        Try
            Dim data As New IG_Data("")
            data.ExecuteInsertCommand("Insert Into UsersLoggedIn(UserName, UserNum, LoggedInAt)Values('" & Replace(Username, "'", "''") & "', '" & Replace(Usernum.ToString, "'", "''") & "', '" & DateLoggedIn & "')", Nothing, Nothing)
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds frmMain and writes the current WC_UserNum into its control named TXTUSERNUM, matched
    ''' ignoring case, before showing it. Only the form's top-level Controls collection is searched,
    ''' so a control nested in a container is not found. CType throws if the matching control is not
    ''' a TextBox.
    ''' </summary>
    Private Sub LoadRemoteApp()
        ' Open SyvaTix and pass the UserNum to the main menu
        Dim frmMain As frmMain
        Dim tctrlMain As Control
        Try
            frmMain = New frmMain
            For Each tctrlMain In frmMain.Controls
                If tctrlMain.Name.ToUpper = "TXTUSERNUM" Then
                    CType(tctrlMain, TextBox).Text = WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString
                End If
            Next
            frmMain.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Runs once the form has closed. When no key change is in progress and IG_InternetConnectivity
    ''' reports a connection, every UsersLoggedIn row with the current WC_UserNum is deleted. Any
    ''' error is ignored, and Application.Exit is always called.
    ''' </summary>
    Private Sub frmLogin_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            If mbol_ChangingLicKey = False And IG_InternetConnectivity.ConnectedToInternet Then
                Dim data As New IG_Data("")
                data.ExecuteDeleteCommand("Delete From UsersLoggedIn Where Usernum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString, Nothing, Nothing)
                data.Dispose()
            Else
                ' Do nothing as it is changing the keys that is causing us to close this form
            End If
        Catch ex As Exception
            ' Do Nothing
        End Try
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The label is refreshed on every toggle. Checking fills the list and widens the window to
    ''' show it and the disconnect button. Unchecking clears the list, which matters because
    ''' GetUsersLoggedIn only appends, and restores the same size set in Load.
    ''' </summary>
    Private Sub chkCurrentUsers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentUsers.CheckedChanged
        GetUsersLoggedInLabelText()
        If chkCurrentUsers.Checked = True Then
            GetUsersLoggedIn()
            Me.lstCurrentUsers.Visible = True
            Me.cmdDissconnect.Visible = True
            Me.Size = New System.Drawing.Size(544, 404)
        Else
            Me.lstCurrentUsers.Items.Clear()
            Me.lstCurrentUsers.Visible = False
            Me.cmdDissconnect.Visible = False
            Me.Size = New System.Drawing.Size(272, 406)
        End If
    End Sub

    ''' <summary>
    ''' Appends one ListViewItem per UsersLoggedIn row, without clearing the list first. The
    ''' username goes in column 0 and the user number in column 1, which cmdDissconnect_Click
    ''' parses. The third subitem is left empty.
    ''' </summary>
    Friend Sub GetUsersLoggedIn()
        Try
            Dim data As New IG_Data("")
            Dim tlvi As ListViewItem
            Dim tlvisi1, tlvisi2 As ListViewItem.ListViewSubItem
            data.OpenDataReader("Select * From UsersLoggedIn")
            While data.DataReader.Read = True
                tlvi = New ListViewItem
                tlvisi1 = New ListViewItem.ListViewSubItem
                tlvisi2 = New ListViewItem.ListViewSubItem
                tlvi.SubItems.Add(tlvisi1)
                tlvi.SubItems.Add(tlvisi2)

                tlvi.SubItems(1).Text = data.DataReader.Item("Usernum").ToString
                tlvi.SubItems(0).Text = data.DataReader.Item("Username").ToString
                Me.lstCurrentUsers.Items.Add(tlvi)

                tlvi = Nothing
                tlvisi1 = Nothing
                tlvisi2 = Nothing
            End While
            data.CloseDataReader()
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdDissconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDissconnect.Click
        Me.Cursor = Cursors.WaitCursor
        If Me.lstCurrentUsers.SelectedItems.Count > 0 Then
            ' This permission check reads the first character of the text box, which may have been
            ' edited but not applied. CheckToAllowDissconnectingOfSessions uses the LicKey
            ' returned by the service instead.
            If UCase(Microsoft.VisualBasic.Left(Me.txtLicenseKey.Text, 1)) <> "A" Then
                MessageBox.Show("You do not have rights to dissconnect users", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' The dialog result is compared by its enum name, so only the Yes button leads to a
            ' disconnect.
            If MessageBox.Show("Are you sure you want to dissconnect the selected user?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                ' Column 1 holds the user number written by GetUsersLoggedIn. Only the first
                ' selected item is disconnected.
                DissconnectUser(CInt(Me.lstCurrentUsers.SelectedItems.Item(0).SubItems(1).Text))
            End If
        Else
            MessageBox.Show("Please select a user to disconnect", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Runs in every branch except the rights refusal, so the usage count reflects any delete
        ' just made.
        GetUsersLoggedInLabelText()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes every session row for that user number and then reloads the list through
    ''' GetUsersLoggedIn. Errors are recorded and shown but not rethrown, so a caller such as LogOn
    ''' continues after a failed delete.
    ''' </summary>
    Private Sub DissconnectUser(ByVal UserNumToDissconnect As Integer)
        Try
            Dim data As New IG_Data("")
            data.ExecuteDeleteCommand("Delete From UsersLoggedIn Where Usernum = " & UserNumToDissconnect.ToString, Nothing, Nothing)
            data.Dispose()
            GetUsersLoggedIn()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace()
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Count(Username) counts session rows with a non-null Username. The total is shown against
    ''' UserLicenses in the same wording LogOn uses. Exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub GetUsersLoggedInLabelText()
        Try
            Dim numOfLicensesAvalible As Integer = WC_ApplicationManager.ApplicationInstance.UserLicenses
            Dim numCurrentlyLoggedIn As Integer = 0
            Dim data As New IG_Data("")
            numCurrentlyLoggedIn = CInt(data.ExecuteScalarCommand("Select Count(Username) as UserCount From UsersLoggedIn", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            data.Dispose()

            Me.lblUserCount.Text = numCurrentlyLoggedIn.ToString & " out of " & numOfLicensesAvalible.ToString & " User Licenses are currently in use"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the text box to LicKey.txt exactly as typed, replacing the file; LoadConfig trims it
    ''' when it reads it back. The flag is set before Close so frmLogin_Close keeps the session row.
    ''' That handler still exits the application, so the new key is used on the next start.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdApply.Click
        Dim objWriter As New System.IO.StreamWriter(System.Windows.Forms.Application.StartupPath.ToString & "\LicKey.txt", False)
        ' Save it exactly as it is typed
        objWriter.Write(txtLicenseKey.Text)
        objWriter.Close()

        MessageBox.Show("The login screen will now be closed.  Please re-open it for the license key changes you made to to take effect.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        mbol_ChangingLicKey = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler and the two picture box handlers below open the same compiled help file in the
    ''' startup Help folder through Process.Start, which uses the file's shell association.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath.ToString & "\Help\WLO_Help.chm")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath.ToString & "\Help\WLO_Help.chm")
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath.ToString & "\Help\WLO_Help.chm")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Opens frmConnections modally as a form owned by this one. Its result is ignored, and the
        ' configuration is not reloaded here.
        Dim frm As New frmConnections
        Me.AddOwnedForm(frm)
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Hides the form if it is visible and then shows it again, so it comes back in front of other
    ''' windows before Activate gives it focus.
    ''' </summary>
    Public Sub BringFormToFront()
        If Me.Visible Then
            Me.Hide()
        End If
        MyBase.Show()
        Me.Activate()
    End Sub

End Class
