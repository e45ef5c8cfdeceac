' Shows the CapWiz data stored for one profile and opens the client's CapWiz page on request.
' Loading the form applies shared defaults, relabels two captions when a product license flag is
' set, then reads the profile's status row, linked officials, actions and messages from the local
' database. Every query filters on ProfileID, so the caller sets it before the form loads. Load,
' setup and the link click record errors through IG_Error and show them in a message box, while
' GetData ends quietly on any exception.
Imports BelreNo

Public Class frmProfilesMainCapWiz

    ''' <summary>
    ''' Starts at 0, so if ProfileID is never assigned, every query filters on ProfileID 0.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' GetSetup catches its own errors, so this handler only reports an exception that escapes
    ''' GetSetup's catch block.
    ''' </summary>
    Private Sub frmProfilesMainCapWiz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetSetup()
        Catch ex As Exception
            ' Records the time, user, database, stack trace, message, inner exception and form
            ' name, and stores them through RecordError before the user sees the message.
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The order is defaults, then license captions, then data, and the wait cursor is shown for
    ''' all three.
    ''' </summary>
    Private Sub GetSetup()
        Me.Cursor = Cursors.WaitCursor
        Try
            'Set the license for the various controls if necessary
            Dim frmSetup As New FormSetUp()
            frmSetup.ApplyDefaults(Me)
            'Update the screen according to settings and licenses
            RunUICheck()
            GetData()
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' This line sits after the Try block, so the cursor is reset whether or not the steps
        ' above failed, provided the error logging itself does not throw.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The two captions change only when the license reports CQ Roll Call. Otherwise they keep the
    ''' text set at design time.
    ''' </summary>
    Private Sub RunUICheck()
        Dim mgrProductLicense As BelreNo.WC_ProductLicenseManager = CType(WC_WindowsFormApplication.GetProductLicenseManager, BelreNo.WC_ProductLicenseManager)
        If mgrProductLicense.HasCQRollCall Then
            Label71.Text = "CQ Roll Call Subscription Status:"
            Label70.Text = "CQ Roll Call ID:"
        End If
    End Sub

    ''' <summary>
    ''' Passes the current ProfileID to the CapWiz manager's GetCapWizUser call and keeps no result
    ''' on the form.
    ''' </summary>
    Public Sub GetCapWizData()
        Dim mgrCapWiz As New BelreNo.WC_CapWizManager()
        mgrCapWiz.GetCapWizUser(ProfileID)
    End Sub

    ''' <summary>
    ''' Fills the form in four passes against one IG_Data object: the profile status row, the linked
    ''' officials, then actions and messages into datasets. Each reader is closed before the next
    ''' one opens.
    ''' </summary>
    Public Sub GetData()
        Try

            Dim objData As New IG_Data("")
            Dim sEmail As String = objData.ExecuteScalarCommand("Select Email From Profile Where ProfileID = " & mint_ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString()

            'Clear form
            txtCapWizID.Text = ""
            ' The fields are blanked first so that a reload for another profile leaves nothing
            ' from the previous one, and so the empty-slot tests further down start from "".
            txtCapWizSubscriptionStatus.Text = ""
            txtCapWizFederalDistrict.Text = ""
            txtCapWizStateDistrictUpper.Text = ""
            txtCapWizStateDistrictLower.Text = ""
            txtCapWizUSSenator1.Text = ""
            txtCapWizUSSenator2.Text = ""
            txtCapWizUSHouse.Text = ""
            txtCapWizStateSenator.Text = ""
            txtCapWizStateHouseRep.Text = ""
            txtCapWizStateHouseRep2.Text = ""
            dgCapWizActions.DataRows.Clear()

            'Read the CapWiz settings
            Dim objSettings As New IG_Settings()
            ' The settings are loaded here, before any GetSettingsValue lookup.
            objSettings.GetSettingsData()
            Dim CapWiz_ClientID As String = objSettings.GetSettingsValue("CapWiz_ClientID").ToString()
            Dim CapWiz_Username As String = objSettings.GetSettingsValue("CapWiz_Username").ToString()
            Dim CapWiz_Password As String = objSettings.GetSettingsValue("CapWiz_Password").ToString()

            Dim CapWiz_capwiz_id As String = ""
            Dim CapWiz_email As String = ""
            Dim CapWiz_login_username As String = ""
            Dim CapWiz_official_state As String = ""
            Dim CapWiz_subscription_status As String = ""
            Dim CapWiz_activation_date As String = ""
            Dim CapWiz_federal_district As String = ""
            Dim CapWiz_state_district_upper As String = ""
            Dim CapWiz_state_district_lower As String = ""


            'Get User status from local database
            objData.OpenDataReader("Select * From CapWiz_Profiles Where ProfileID = " & mint_ProfileID.ToString)
            ' If several status rows match, the last row read wins. If none match, the fields stay
            ' blank.
            Do While objData.DataReader.Read()
                txtCapWizID.Text = objData.DataReader("capwiz_id").ToString()
                txtCapWizSubscriptionStatus.Text = objData.DataReader("subscription_status").ToString()
                txtCapWizFederalDistrict.Text = objData.DataReader("federal_district").ToString()
                txtCapWizStateDistrictUpper.Text = objData.DataReader("state_district_upper").ToString()
                txtCapWizStateDistrictLower.Text = objData.DataReader("state_district_lower").ToString()
            Loop
            objData.CloseDataReader()

            'represenatives
            objData.OpenDataReader("Select * From CapWiz_Officials inner join CapWiz_ProfileOfficials on CapWiz_Officials.officialId = CapWiz_ProfileOfficials.officialId where CapWiz_ProfileOfficials.ProfileID = " & mint_ProfileID.ToString)
            Do While objData.DataReader.Read()
                ' The chamber label is lowercased and trimmed before matching, so " Federal
                ' (Upper)" still matches. The first federal upper row fills Senator1 and any later
                ' one fills Senator2; a third such row overwrites Senator2.
                Select Case objData.DataReader("ChamberLabel").ToString.ToLower.Trim
                    Case "federal (upper)"
                        If txtCapWizUSSenator1.Text.Trim = "" Then
                            txtCapWizUSSenator1.Text = objData.DataReader("full_description").ToString
                        Else
                            txtCapWizUSSenator2.Text = objData.DataReader("full_description").ToString
                        End If
                    Case "federal (lower)"
                        txtCapWizUSHouse.Text = objData.DataReader("full_description").ToString
                    Case "state (upper)"
                        txtCapWizStateSenator.Text = objData.DataReader("full_description").ToString
                    Case "state (lower)"
                        txtCapWizStateHouseRep.Text = objData.DataReader("full_description").ToString
                End Select
                ' Independently of the chamber label, the officialId prefix also routes the
                ' description: "ns" goes to the US senator slots, "nh" to US House, "ss" to state
                ' senator and "sh" to the state house slots.
                Dim sOfficialID As String = objData.DataReader("officialId").ToString.ToLower.Trim
                If sOfficialID.StartsWith("ns") Then
                    If txtCapWizUSSenator1.Text.Trim = "" Then
                        txtCapWizUSSenator1.Text = objData.DataReader("full_description").ToString
                    Else
                        txtCapWizUSSenator2.Text = objData.DataReader("full_description").ToString
                    End If
                End If
                If sOfficialID.StartsWith("nh") Then
                    txtCapWizUSHouse.Text = objData.DataReader("full_description").ToString
                End If
                If sOfficialID.StartsWith("ss") Then
                    txtCapWizStateSenator.Text = objData.DataReader("full_description").ToString
                End If
                If sOfficialID.StartsWith("sh") Then
                    ' The first "sh" row fills StateHouseRep and each later one writes
                    ' StateHouseRep2, so with three rows the third replaces the second.
                    If txtCapWizStateHouseRep.Text.Trim = "" Then
                        txtCapWizStateHouseRep.Text = objData.DataReader("full_description").ToString
                    Else
                        txtCapWizStateHouseRep2.Text = objData.DataReader("full_description").ToString
                    End If
                End If
            Loop
            objData.CloseDataReader()

            'CapWiz Profile Actions
            objData.GetDataAdapter("Select * From CapWiz_ProfileActions Where CapWiz_ProfileActions.ProfileID = " & mint_ProfileID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCapWizProfileActions1.Tables(0))
            objData.GetDataAdapter("Select * From CapWiz_ProfileMessages Where CapWiz_ProfileMessages.ProfileID = " & mint_ProfileID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCapWizProfileMessages1.Tables(0))
            ' This runs only after both readers are closed and both fills are done. An exception
            ' earlier in the method skips it.
            objData.Dispose()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub lnkCapWizAdmin_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCapWizAdmin.Click
        Try

            'Open the client's CapWiz page
            Dim objCapWiz As New IG_CapWiz
            ' The client ID comes from IG_CapWiz rather than from the settings table read in
            ' GetData.
            Dim sClientID As String = objCapWiz.CapWizClientID

            ' The client ID is appended directly to the site root, so an empty ID opens the bare
            ' root page.
            Dim sURL As String = "http://capwiz.com/" & sClientID
            ' Hands the URL to the shell, which opens it with the system's handler for web links.
            System.Diagnostics.Process.Start(sURL)
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
