' Lets an operator create a new user. On load it applies form defaults, fills the role drop-down
' from the UserRoles table, and hides the role picker when the license reports no user roles and
' IsEvratorAdmin is false. Typing or looking up a profile ID copies that profile's email, name and
' username into the fields. Saving checks the licensed user limit, saves the user locally, sends
' the same credentials to the web API auth client, then clears the stored password. Closing the
' form refreshes any open frmUsers list.
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo
Imports TeltaTia.UserAuth
Imports SyvaLio


Public Class frmUserInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Saves the user; its Save must run before objUser.UserNum is read for the auth upsert.
    ''' </summary>
    Dim mobj_UserManager As New WC_UserManager
    Dim _webApiClient As WebAPIClient = New WebAPIClient

    Private Sub frmUserInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmUserInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Open forms are matched by Name, and an open frmUsers is refreshed so the new user
        ' appears in its list.
        For Each f As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If f.Name = "frmUsers" Then
                DirectCast(f, frmUsers).GetUsers()
                f.Activate()
            End If
        Next

        MyBase.Dispose()
    End Sub

    Private Sub GetSetUp()
        Dim obj As New FormSetUp()
        obj.ApplyDefaults(Me)

        GetUserRoles()

        Dim lobj_ProductLicenseManager As New WC_ProductLicenseManager
        ' License checks are skipped in the designer, where application instances are not
        ' available.
        If Not Me.DesignMode Then
            If Not lobj_ProductLicenseManager.HasUserRoles() _
                AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
                ddUserRole.Visible = False
                Label7.Visible = False
            End If
        End If

    End Sub

    Private Sub GetUserRoles()

        Try
            DsUserRoles1.Clear()
            ' Roles are sorted by name, so index 0 (the default selection below) is the
            ' alphabetically first role.
            daUserRoles.SelectCommand.CommandText = "Select RoleID, Role, Descr From UserRoles Order By Role ASC"
            daUserRoles.Fill(DsUserRoles1)

            If DsUserRoles1.Tables(0).Rows.Count > 0 Then
                ddUserRole.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed here whether Fill succeeded or threw.
            If Me.SqlConnection1.State = ConnectionState.Open Then _
                Me.SqlConnection1.Close()
        End Try

    End Sub

    Private Sub cmdprofileIDLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdprofileIDLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim obj_Form As New frmProfilesBrowser
        obj_Form.MdiParent = Me.MdiParent
        obj_Form.WindowState = FormWindowState.Maximized
        ' These strings name this form and its txtProfileID box, so they must match those names.
        obj_Form.CallingFormsName = "frmUserInsert"
        obj_Form.CallingFormsControlToPopulate = "txtProfileID"
        obj_Form.MultipleProfilesToReturn = False
        obj_Form.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The DialogResult is turned into text, so DialogResult.Yes is compared as the string
        ' "Yes".
        Dim msgresult As String = MessageBox.Show("Are you sure you want to save this User?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString()

        If msgresult = "Yes" Then

            Dim objUser As New WC_User
            objUser.DateChanged = DateTime.Now
            objUser.DateCreated = DateTime.Now
            objUser.Email = txtEmail.Text
            objUser.FullName = txtFullName.Text
            objUser.LevelCode = ddLevelCode.Text
            objUser.Pass = txtPassword.Text
            ' CInt throws on an empty or non-numeric profile ID, which is why ClearForm resets it
            ' to "0" rather than "".
            objUser.ProfileId = CInt(txtProfileID.Text)
            objUser.UserName = txtUsername.Text
            objUser.Role = ddUserRole.Text
            objUser.UserRoleID = CInt(ddUserRole.SelectedValue)

            ' The limit is checked before any save, so nothing is stored when the license is full.
            If WC_WindowsFormApplication.GetProductLicenseManager().CanAddAdditionalUser() = False Then
                MessageBox.Show("You have reached your licensed active user limit." & vbNewLine & vbNewLine & _
                                "Please inactivate another user or contact your Relationship Manager to add additional licenses.", "Unable to add user")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Try
                mobj_UserManager.Save(objUser)

                Dim userUpsert As WC_UserAuthUpsert = New WC_UserAuthUpsert()
                userUpsert.CustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
                userUpsert.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                userUpsert.Password = objUser.Pass
                userUpsert.TenantProfileId = objUser.ProfileId
                ' UserNum is taken from objUser after Save, so the local save must come first.
                userUpsert.TenantUserNum = objUser.UserNum
                userUpsert.Username = objUser.UserName
                userUpsert.Email = objUser.Email
                userUpsert.Tenant = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                userUpsert.UserTypeId = 1
                Me._webApiClient.UserAuthClient.UpsertAuthorizedUser(userUpsert)

                Dim passwordManager As WC_PasswordManager = New WC_PasswordManager()
                ' This runs only after the upsert succeeds; if the upsert throws, the user stays
                ' saved locally and the password is not cleared.
                passwordManager.ClearUserPassword(objUser.UserNum)

                Dim msg As String = "User saved"

                MessageBox.Show(msg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearForm()
                Me.Close()

            Catch ex As Exception
                ' The rollback prefix is stripped, so "The database transaction has been rolled
                ' back due to an error." followed by two line breaks and "Duplicate name" surfaces
                ' as just "Duplicate name".
                Throw New System.Exception(ex.Message.Replace("The database transaction has been rolled back due to an error." & vbNewLine & vbNewLine, ""))
            Finally
                Me.Cursor = Cursors.Default
            End Try

            objUser = Nothing
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearForm()

        txtUsername.Text = ""
        txtPassword.Text = ""
        ' Using "0" keeps the profile ID numeric for CInt and makes TextChanged skip the lookup.
        txtProfileID.Text = "0"
        txtFullName.Text = ""
        txtEmail.Text = ""

    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        Try
            ' Lookup is skipped for blank or "0". Any failure, such as non-numeric text or a
            ' missing profile, is swallowed and leaves the fields unchanged. The username defaults
            ' to the profile's email.
            If txtProfileID.Text.Trim <> "" And txtProfileID.Text.Trim <> "0" Then
                Dim mobj_ProfileManager As New WC_ProfileManager
                Dim Profile As WC_Profile = mobj_ProfileManager.GetProfileFromProfileID(CInt(txtProfileID.Text))
                txtEmail.Text = Profile.Email
                txtUsername.Text = Profile.Email
                txtFullName.Text = (Profile.FirstName & " " & Profile.LastName).Trim
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
