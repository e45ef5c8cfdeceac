Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Creates one profile (individual or organization) from the fields on the form. With
''' CreateRelatedProfile the new profile is then related to RelatedProfileID (the relation screen opens
''' to pick the relation type); with CreateOrgRelatedProfile an organization named
''' RelatedProfileOrgName is created beside it and related the same way; with CommunityID the community
''' login is assigned to the new profile. CreatedProfileID holds the new ID after a save.
''' </summary>
Public Class frmProfilesInsert
    Inherits WC_WindowsForm

#Region "Properties"
    Public Property CreateRelatedProfile As Boolean = False
    Public Property RelatedProfileID As Integer = 0
    Public Property RelatedProfileASF As String = ""
    Public Property CreateOrgRelatedProfile As Boolean = False
    Public Property RelatedProfileOrgName As String = ""
    Public Property CommunityID As Integer = 0
    Public Property CreatedProfileID As Integer = 0
    Public Property IsDialog As Boolean = False
    ''' <summary>Set when the profile is made from a web event sign-up; the caller links the sign-up to CreatedProfileID.</summary>
    Public Property FromEventSignUpHT As Boolean = False
    Public Property EventMainEventAttendeeHTID As String = ""
    Public Property EventsMainEventSignUpHTID As String = ""
    ''' <summary>The state shown when the form opens.</summary>
    Public Property State As String = ""
#End Region

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Try
            Using da As New SqlDataAdapter("SELECT DISTINCT State FROM ZipCodes ORDER BY State", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Dim dt As New DataTable
                da.Fill(dt)
                For Each row As DataRow In dt.Rows
                    ddState.Items.Add(row("State").ToString)
                Next
            End Using
        Catch ex As Exception
            ' The state list is a convenience; any state can be typed.
        End Try
        If State <> "" AndAlso ddState.Text = "" Then ddState.Text = State
        If Not rdoOrg.Checked AndAlso Not rdoInd.Checked Then rdoInd.Checked = True
        SetNameFields()
    End Sub

    ''' <summary>Fills the fields from a profile not yet saved (a web event sign-up).</summary>
    Public Sub PopulateProfileDataFromEventSignUps(ByVal Profile As IG_Profile)
        rdoOrg.Checked = (Profile.OrgInd = 1)
        rdoInd.Checked = Not rdoOrg.Checked
        txtOrgName.Text = Unquote(Profile.OrgName)
        txtPrefix.Text = Unquote(Profile.Prefix)
        txtFName.Text = Unquote(Profile.FName)
        txtLName.Text = Unquote(Profile.LName)
        txtSuffix.Text = Unquote(Profile.Suffix)
        txtAddress1.Text = Unquote(Profile.Address1)
        txtAddress2.Text = Unquote(Profile.Address2)
        txtCity.Text = Unquote(Profile.City)
        ddState.Text = Unquote(Profile.State)
        txtZip.Text = Unquote(Profile.Zip)
        txtWorkPhone.Text = Unquote(Profile.WorkPhone)
        txtExt.Text = Unquote(Profile.Ext)
        txtEmail.Text = Unquote(Profile.Email)
    End Sub

    ''' <summary>IG_Profile hands its text back as SQL literals ('O''Neil'); this gives the plain text.</summary>
    Private Shared Function Unquote(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        If Value.Length >= 2 AndAlso Value.StartsWith("'") AndAlso Value.EndsWith("'") Then Value = Value.Substring(1, Value.Length - 2)
        Return Value.Replace("''", "'")
    End Function

    Private Sub rdo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoInd.CheckedChanged, rdoOrg.CheckedChanged
        SetNameFields()
    End Sub

    Private Sub SetNameFields()
        txtOrgName.Enabled = rdoOrg.Checked
        txtPrefix.Enabled = rdoInd.Checked
        txtFName.Enabled = rdoInd.Checked
        txtMI.Enabled = rdoInd.Checked
        txtLName.Enabled = rdoInd.Checked
        txtSuffix.Enabled = rdoInd.Checked
    End Sub

    Private Sub Name_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrgName.Leave, txtPrefix.Leave, txtFName.Leave, txtMI.Leave, txtLName.Leave, txtSuffix.Leave
        Dim objProfile As New IG_Profile
        If rdoOrg.Checked Then
            If txtASF.Text.Trim = "" Then txtASF.Text = objProfile.GetOrgASF(txtOrgName.Text.Trim)
            If txtReportName.Text.Trim = "" Then txtReportName.Text = objProfile.GetOrgReportName(txtOrgName.Text.Trim)
        Else
            If txtASF.Text.Trim = "" AndAlso txtLName.Text.Trim <> "" Then txtASF.Text = objProfile.GetIndASF(txtFName.Text.Trim, txtLName.Text.Trim)
            If txtReportName.Text.Trim = "" AndAlso txtLName.Text.Trim <> "" Then txtReportName.Text = objProfile.GetIndReportName(txtPrefix.Text.Trim, txtFName.Text.Trim, txtMI.Text.Trim, txtLName.Text.Trim, txtSuffix.Text.Trim)
        End If
    End Sub

    Private Function NewProfile(ByVal IsOrg As Boolean, ByVal OrgName As String) As IG_Profile
        Dim objProfile As New IG_Profile
        objProfile.OrgInd = If(IsOrg, 1, 0)
        If IsOrg Then
            objProfile.OrgName = OrgName
            objProfile.ASF = objProfile.GetOrgASF(OrgName)
            objProfile.ReportName = objProfile.GetOrgReportName(OrgName)
        Else
            objProfile.Prefix = txtPrefix.Text.Trim
            objProfile.FName = txtFName.Text.Trim
            objProfile.MI = txtMI.Text.Trim
            objProfile.LName = txtLName.Text.Trim
            objProfile.Suffix = txtSuffix.Text.Trim
            objProfile.ASF = If(txtASF.Text.Trim <> "", txtASF.Text.Trim, objProfile.GetIndASF(txtFName.Text.Trim, txtLName.Text.Trim))
            objProfile.ReportName = If(txtReportName.Text.Trim <> "", txtReportName.Text.Trim, objProfile.GetIndReportName(txtPrefix.Text.Trim, txtFName.Text.Trim, txtMI.Text.Trim, txtLName.Text.Trim, txtSuffix.Text.Trim))
        End If
        objProfile.Address1 = txtAddress1.Text.Trim
        objProfile.Address2 = txtAddress2.Text.Trim
        objProfile.City = txtCity.Text.Trim
        objProfile.State = ddState.Text.Trim
        objProfile.Zip = txtZip.Text.Trim
        objProfile.ZipExt = ""
        objProfile.County = txtCounty.Text.Trim
        objProfile.Country = txtCountry.Text.Trim
        objProfile.WorkPhone = txtWorkPhone.Text.Trim
        objProfile.Ext = txtExt.Text.Trim
        objProfile.HomePhone = txtHomePhone.Text.Trim
        objProfile.Fax = txtFax.Text.Trim
        objProfile.Email = txtEmail.Text.Trim
        objProfile.Website = txtWebsite.Text.Trim
        objProfile.PhoneDefault = If(IsOrg OrElse txtHomePhone.Text.Trim = "", "Work", "Home")
        objProfile.Member = If(chkMember.Checked, 1, 0)
        objProfile.Prospect = If(chkProspect.Checked, 1, 0)
        objProfile.DateCreated = Date.Now.ToString
        objProfile.DateChanged = Date.Now.ToString
        Return objProfile
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If rdoOrg.Checked AndAlso txtOrgName.Text.Trim = "" Then
            MessageBox.Show("Please enter the organization's name.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If rdoInd.Checked AndAlso txtLName.Text.Trim = "" Then
            MessageBox.Show("Please enter a last name.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim iOrgProfileID As Integer = 0
        Dim objProfile As IG_Profile = NewProfile(rdoOrg.Checked, txtOrgName.Text.Trim)
        Me.Cursor = Cursors.WaitCursor
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction
            Try
                objProfile.InsertProfileRecord(cn, tran)
                CreatedProfileID = objProfile.ProfileID
                If CreateOrgRelatedProfile AndAlso RelatedProfileOrgName.Trim <> "" Then
                    Dim objOrg As IG_Profile = NewProfile(True, RelatedProfileOrgName.Trim)
                    objOrg.InsertProfileRecord(cn, tran)
                    iOrgProfileID = objOrg.ProfileID
                End If
                tran.Commit()
            Catch ex As Exception
                tran.Rollback()
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End Using
        Me.Cursor = Cursors.Default

        If CommunityID > 0 Then
            Dim comm As New WC_Community
            comm.AssignCommunityUserProfileID(CommunityID, CreatedProfileID)
        End If
        If CreateRelatedProfile AndAlso RelatedProfileID > 0 Then
            RelateProfiles(RelatedProfileID, RelatedProfileASF)
        End If
        If iOrgProfileID > 0 Then
            RelateProfiles(iOrgProfileID, RelatedProfileOrgName.Trim)
        End If

        Me.DialogResult = DialogResult.OK
        If Not IsDialog AndAlso Not Me.Modal Then
            Dim objIG_Profile As New IG_Profile
            objIG_Profile.AddProfileToProfileMainForm(CreatedProfileID, True, -1)
        End If
        Me.Close()
    End Sub

    ''' <summary>Opens the relation screen for the new profile and the one it belongs with, so the relation type can be chosen.</summary>
    Private Sub RelateProfiles(ByVal iProfileID As Integer, ByVal sASF As String)
        Dim frm As New frmProfileRelationsInsert
        frm.txtProfileID.Text = iProfileID.ToString
        frm.txtASF.Text = sASF
        frm.txtRelProfileID.Text = CreatedProfileID.ToString
        frm.txtRelASF.Text = txtASF.Text.Trim
        frm.ShowDialog()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
