' Provides part of the listing form's behaviour. It fills a table of prefix choices, switches the
' override group boxes on and off with their check boxes, and copies a profile's contact details
' into the override fields. It also looks up the category, sub-category and profile labels from
' the database, and opens the map, URL-picker, category-lookup and browser preview windows. The
' database lookups all share SqlCommand1 and SqlConnection1: each opens the connection for one
' read and closes it on the normal path and again in a Finally block, so the shared connection is
' left closed for the next caller. The category and sub-category lookups only query while
' mbol_IntialLoadFinished is True, and several handlers record failures through IG_Error before
' showing a message box.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text
Imports System.Security.Cryptography

Imports BelreNo
Imports WelviNo


Imports System.Web

Partial Public Class frmListingsMain
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Appends ten fixed rows to the first table of dsListingPrefix, each with a caption in column
    ''' 0 and a two-letter code in column 1. Rows go in default first, then Level 9 down to Level 1.
    ''' The second letter steps back by one per row: ZZ for the default, ZY for Level 9, ZQ for
    ''' Level 1. The table is not cleared first, so each call appends another ten rows.
    ''' </summary>
    Private Sub GetListingPrefixValues()
        ' We just hardcode the default Category settings and levels 1 through 9 here.

        Dim dsrListingPrefix1 As DataRow
        Dim dsrListingPrefix2 As DataRow
        Dim dsrListingPrefix3 As DataRow
        Dim dsrListingPrefix4 As DataRow
        Dim dsrListingPrefix5 As DataRow
        Dim dsrListingPrefix6 As DataRow
        Dim dsrListingPrefix7 As DataRow
        Dim dsrListingPrefix8 As DataRow
        Dim dsrListingPrefix9 As DataRow
        Dim dsrListingPrefix10 As DataRow
        ' NewRow gives detached rows with the table's schema; they only become part of the table
        ' at the Rows.Add calls below, so columns 0 and 1 must already exist when this runs.
        dsrListingPrefix1 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix2 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix3 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix4 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix5 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix6 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix7 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix8 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix8 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix9 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix10 = dsListingPrefix.Tables(0).NewRow
        dsrListingPrefix1(0) = "Alphabetical (Default)"
        dsrListingPrefix1(1) = "ZZ"
        dsrListingPrefix1(0) = "Alphabetical (Default)"
        dsrListingPrefix1(1) = "ZZ"
        dsrListingPrefix2(0) = "Level (9)"
        dsrListingPrefix2(1) = "ZY"
        dsrListingPrefix3(0) = "Level (8)"
        dsrListingPrefix3(1) = "ZX"
        dsrListingPrefix4(0) = "Level (7)"
        dsrListingPrefix4(1) = "ZW"
        dsrListingPrefix5(0) = "Level (6)"
        dsrListingPrefix5(1) = "ZV"
        dsrListingPrefix6(0) = "Level (5)"
        dsrListingPrefix6(1) = "ZU"
        dsrListingPrefix7(0) = "Level (4)"
        dsrListingPrefix7(1) = "ZT"
        dsrListingPrefix8(0) = "Level (3)"
        dsrListingPrefix8(1) = "ZS"
        dsrListingPrefix9(0) = "Level (2)"
        dsrListingPrefix9(1) = "ZR"
        dsrListingPrefix10(0) = "Level (1)"
        dsrListingPrefix10(1) = "ZQ"
        ' The order of these Add calls fixes the order in which the rows appear to anything that
        ' reads the table.
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix1)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix2)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix3)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix4)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix5)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix6)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix7)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix8)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix9)
        dsListingPrefix.Tables(0).Rows.Add(dsrListingPrefix10)
    End Sub 'GetListingPrefixValues


    ''' <summary>
    ''' Reacts to a click, not to every state change. When the click leaves the box checked, the
    ''' profile named by txtProfileID is loaded and its values overwrite the override fields,
    ''' replacing anything already typed there. Unchecking leaves the fields untouched.
    ''' </summary>
    Private Sub chkOverrideProfile_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverrideProfile.Click


        If chkOverrideProfile.Checked = True Then

            'See if there is an active profile - obviously, there should be one
            Dim lclProfileManager As New WC_ProfileManager()
            Dim lclProfile As WC_Profile

            ' CInt throws on an empty or non-numeric ID, and with no Try in this handler the
            ' exception propagates out of it.
            lclProfile = lclProfileManager.GetProfileFromProfileID(CInt(txtProfileID.Text))

            txtDisplayName.Text = lclProfile.ReportName

            ' ReportName is the fallback. A DBA that is still non-blank after trimming replaces
            ' it, so a DBA of only spaces keeps the ReportName.
            If Trim(lclProfile.DBA) <> "" Then

                txtDisplayName.Text = lclProfile.DBA

            End If

            txtAddress1.Text = lclProfile.Address1

            txtAddress2.Text = lclProfile.Address2

            txtCity.Text = lclProfile.City
            ddState.Text = lclProfile.State
            txtZip.Text = lclProfile.Zip
            txtZipExt.Text = lclProfile.ZipExt

            txtEmail.Text = lclProfile.Email
            txtWebsite.Text = lclProfile.Website

            txtPhone.Text = lclProfile.WorkPhone
            txtFax.Text = lclProfile.Fax

            ' Called only after every override field has been filled from the profile.
            populateRelatedProfileList(True)

        End If ' If chkOverrideProfile.Checked = True Then

    End Sub 'chkOverrideProfile_Clicked


    ''' <summary>
    ''' Tracks every change to the check box, including changes made in code, so the group's enabled
    ''' state always matches the box; the Click handler above only fills the fields.
    ''' </summary>
    Private Sub chkOverrideProfile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverrideProfile.CheckedChanged

        If chkOverrideProfile.Checked = True Then

            grpProfileOverrides.Enabled = True

        Else  ' If chkOverrideProfile.Checked = True Then

            grpProfileOverrides.Enabled = False

        End If ' If chkOverrideProfile.Checked = True Then

    End Sub 'chkOverrideProfile_CheckedChanged


    ''' <summary>
    ''' Same pattern as the profile override box: the system override group is editable exactly
    ''' while this box is checked.
    ''' </summary>
    Private Sub chkOverrideSystem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverrideSystem.CheckedChanged

        If chkOverrideSystem.Checked = True Then

            grpSystemOverrides.Enabled = True

        Else  ' If chkOverrideSystem.Checked = True Then

            grpSystemOverrides.Enabled = False

        End If ' If chkOverrideSystem.Checked = True Then

    End Sub 'chkOverrideSystem_CheckedChanged


    Private Sub ddNavigator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddNavigator.SelectedIndexChanged
        If (mbol_IntialLoadFinished = True) Then


        End If
    End Sub

    ''' <summary>
    ''' Opens the map as a maximized MDI child of this form's own parent. It passes the address
    ''' fields exactly as typed, with the country fixed to "US" and the zoom fixed to 1.
    ''' </summary>
    Private Sub lnkGetMap_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetMap.LinkClicked

        Dim frmMapForm = New frmMap()
        frmMapForm.MdiParent = Me.MdiParent
        frmMapForm.WindowState = FormWindowState.Maximized

        frmMapForm.Address = txtAddress1.Text
        frmMapForm.City = txtCity.Text
        frmMapForm.State = ddState.Text
        frmMapForm.Zip = txtZip.Text
        frmMapForm.Country = "US"
        frmMapForm.Zoom = 1

        frmMapForm.ShowInSelvaTix()

    End Sub

    ''' <summary>
    ''' Reads the ASF column of the given profile into lblASF. If several rows come back, the last
    ''' one wins; if none come back, the label keeps its previous text. Unlike the category lookups,
    ''' errors here are recorded and shown rather than thrown.
    ''' </summary>
    Private Sub GetProfileName(ByVal iProfileID As Integer)

        Try

            SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = " & iProfileID.ToString

            SqlConnection1.Open()
            Dim MyReader As System.Data.SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()

            While MyReader.Read()
                lblASF.Text = MyReader(0).ToString

            End While

            MyReader.Close()
            SqlConnection1.Close()


        Catch ex As Exception

            Dim lclerror As New IG_Error
            lclerror.ErrorDate = Date.Now.ToString
            lclerror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lclerror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lclerror.StackTrace = ex.StackTrace
            lclerror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lclerror.InnerException = ex.InnerException.ToString
            lclerror.FormName = Me.Name
            lclerror.RecordError()

            MessageBox.Show(ex.GetBaseException.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs after an exception too, so a connection left open by a failed read is closed
            ' before the next lookup opens it again.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub 'GetProfileName


    ''' <summary>
    ''' Both an empty box and "0" are skipped, so clearing the ID or setting it to zero leaves
    ''' lblCategoryName showing the previous name; any other non-numeric text makes CInt throw.
    ''' </summary>
    Private Sub txtCategoryID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategoryID.TextChanged

        If txtCategoryID.Text <> "" And txtCategoryID.Text <> "0" Then

            GetCategoryName(CInt(txtCategoryID.Text))

        End If ' If txtCategoryID.Text <> "" Then

    End Sub


    ''' <summary>
    ''' Same guard as the category box: empty or "0" leaves lblSubCategoryName unchanged.
    ''' </summary>
    Private Sub txtSubCategoryID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubCategoryID.TextChanged

        If txtSubCategoryID.Text <> "" And txtSubCategoryID.Text <> "0" Then

            GetSubCategoryName(CInt(txtSubCategoryID.Text))

        End If ' If txtSubCategoryID.Text <> "" Then

    End Sub


    ''' <summary>
    ''' Does nothing until mbol_IntialLoadFinished is True, so text changes made before then leave
    ''' the label as it is. With no matching row the label becomes an empty string, because
    ''' strCategoryName starts empty. GetString throws on a NULL column, and the Catch passes the
    ''' exception on to the caller after Finally has closed the connection.
    ''' </summary>
    Public Sub GetSubCategoryName(ByVal SubCategoryID As Integer)

        Try

            If (mbol_IntialLoadFinished = True) Then

                Dim MyReader As SqlClient.SqlDataReader
                Dim strCategoryName As String = ""

                SqlCommand1.CommandText = "Select SubCategory From ListingSubCategory Where SubCategoryID = " & SubCategoryID.ToString

                SqlConnection1.Open()
                MyReader = SqlCommand1.ExecuteReader()

                While MyReader.Read()
                    strCategoryName = MyReader.GetString(0)

                End While

                MyReader.Close()
                SqlConnection1.Close()

                lblSubCategoryName.Text = strCategoryName

            End If ' If (mbol_IntialLoadFinished = True) Then

        Catch ex As Exception

            Throw ex

        Finally

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub 'GetSubCategoryName

    ''' <summary>
    ''' Mirrors GetSubCategoryName against ListingCategory and fills lblCategoryName. lnkWLLPreview
    ''' reads that label as the directory part of its preview address, so the label must be filled
    ''' before that link is used.
    ''' </summary>
    Public Sub GetCategoryName(ByVal CategoryID As Integer)

        Try

            If (mbol_IntialLoadFinished = True) Then

                Dim MyReader As SqlClient.SqlDataReader
                Dim strCategoryName As String = ""

                SqlCommand1.CommandText = "Select Category From ListingCategory Where CategoryID = " & CategoryID.ToString

                SqlConnection1.Open()
                MyReader = SqlCommand1.ExecuteReader()

                While MyReader.Read()
                    strCategoryName = MyReader.GetString(0)

                End While

                MyReader.Close()
                SqlConnection1.Close()

                lblCategoryName.Text = strCategoryName

            End If ' If (mbol_IntialLoadFinished = True) Then

        Catch ex As Exception

            Throw ex

        Finally

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub 'GetCategoryName


    ''' <summary>
    ''' Shows the lookup modally, owned by this form and placed at this form's location. The wait
    ''' cursor stays until the dialog closes, and nothing is read back from the dialog in this
    ''' method.
    ''' </summary>
    Private Sub cmdLookUPCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookUPCategory.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim dlgSearchForm As New frmCategoryLookup
        Me.AddOwnedForm(dlgSearchForm)
        dlgSearchForm.WindowState = FormWindowState.Normal
        dlgSearchForm.Location = Me.Location
        dlgSearchForm.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub 'cmdLookUPCategory_Click


    ''' <summary>
    ''' The trimmed URL is written only when the picker returns OK, so Cancel or closing the picker
    ''' leaves txtBusinessLogo unchanged.
    ''' </summary>
    Private Sub cmdLogoURLLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoURLLookUp.Click

        Try

            Dim frmURLDialogPicker As New frmURLDialogPicker

            frmURLDialogPicker.ShowImageURL = True

            frmURLDialogPicker.ShowDialog()

            If frmURLDialogPicker.DialogResult = Windows.Forms.DialogResult.OK Then
                txtBusinessLogo.Text = frmURLDialogPicker.URL.Trim()
            End If

        Catch ex As Exception

            Dim lclerror As New IG_Error
            lclerror.ErrorDate = Date.Now.ToString
            lclerror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lclerror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lclerror.StackTrace = ex.StackTrace
            lclerror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lclerror.InnerException = ex.InnerException.ToString
            lclerror.FormName = Me.Name
            lclerror.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub 'cmdLogoURLLookUp_Click


    ''' <summary>
    ''' Uses the same picker set-up as the logo lookup, with ShowImageURL set to True, but writes
    ''' the chosen URL into txtURLRedirect, again only on OK.
    ''' </summary>
    Private Sub cmdRedirectURLLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRedirectURLLookUp.Click

        Try

            Dim frmURLDialogPicker As New frmURLDialogPicker

            frmURLDialogPicker.ShowImageURL = True

            frmURLDialogPicker.ShowDialog()

            If frmURLDialogPicker.DialogResult = Windows.Forms.DialogResult.OK Then
                txtURLRedirect.Text = frmURLDialogPicker.URL.Trim()
            End If

        Catch ex As Exception

            Dim lclerror As New IG_Error
            lclerror.ErrorDate = Date.Now.ToString
            lclerror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lclerror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lclerror.StackTrace = ex.StackTrace
            lclerror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lclerror.InnerException = ex.InnerException.ToString
            lclerror.FormName = Me.Name
            lclerror.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub 'cmdRedirectURLLookUp_Click


    ''' <summary>
    ''' Joins WebRoot, mstr_WebsiteRootFolder and the Directory.aspx path, with the listing ID label
    ''' as the query value; for ID 42 the address ends in "Directory.aspx?ListingID=42".
    ''' Process.Start then hands the address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub lnkPreview_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPreview.LinkClicked

        Try

            Dim strUrl As String = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/Directory.aspx?ListingID=" & lblListingID.Text

            System.Diagnostics.Process.Start(strUrl)

        Catch ex As Exception

            Dim lclerror As New IG_Error
            lclerror.ErrorDate = Date.Now.ToString
            lclerror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lclerror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lclerror.StackTrace = ex.StackTrace
            lclerror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lclerror.InnerException = ex.InnerException.ToString
            lclerror.FormName = Me.Name
            lclerror.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

        End Try

    End Sub 'lnkPreview_LinkClicked


    ''' <summary>
    ''' Builds the friendly preview address WebRoot/category/name-ID. The name comes from
    ''' txtDisplayName when the profile override is checked. Otherwise it is the profile's
    ''' ReportName, and stays empty if no profile is found; DBA is not consulted here, unlike the
    ''' Click handler. Errors are shown but not recorded.
    ''' </summary>
    Private Sub lnkWLLPreview_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWLLPreview.LinkClicked

        Try

            Dim lclVirtualURL As New IG_VirtualURLs
            Dim strDisplayName As String = ""

            If chkOverrideProfile.Checked = True Then
                strDisplayName = txtDisplayName.Text
            Else
                Dim profileManager As New WC_ProfileManager()
                Dim Profile As WC_Profile = profileManager.GetProfileFromProfileID(CInt(txtProfileID.Text))
                If Not Profile Is Nothing Then
                    strDisplayName = Profile.ReportName
                End If
            End If
            Dim strDirectory As String = lblCategoryName.Text.Trim()


            ' Both segments pass through the same conversion, so spaces in, say, category "Auto
            ' Repair" are replaced before joining. For listing 15 the address ends in the
            ' converted name followed by "-15".
            strDirectory = IG_VirtualURLs.GetURLSafeStringWithSpaceCharacterReplacement(strDirectory)
            strDisplayName = IG_VirtualURLs.GetURLSafeStringWithSpaceCharacterReplacement(strDisplayName)

            Dim strUrl As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & strDirectory & "/" & strDisplayName & "-" & lblListingID.Text

            System.Diagnostics.Process.Start(strUrl)

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

        End Try

    End Sub 'lnkWLLPreview_LinkClicked


    ''' <summary>
    ''' While default appearance is checked, GroupBox1 is disabled so its settings cannot be edited;
    ''' unchecking makes them editable again.
    ''' </summary>
    Private Sub chkDefaultAppearance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefaultAppearance.CheckedChanged

        If chkDefaultAppearance.Checked = True Then
            GroupBox1.Enabled = False
        Else
            GroupBox1.Enabled = True
        End If

    End Sub 'chkDefaultAppearance_CheckedChanged

End Class
