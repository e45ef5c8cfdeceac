Imports Belbenix.XMLParse
Imports System.Data.SqlClient
Imports System.IO
Imports Belbenix.IG_Data
Imports Belbenix.IG_WebContent
Imports System.Web
Imports System.Web.HttpServerUtility
Imports ASP.XML
Imports mshtml
Imports DundasWinChart
Imports Belbenix.IG_Magazine
Imports System.Text
Imports System.Security.Cryptography
Imports WelviNo
Imports BelreNo
Imports System.Web.Http
Imports System.Web.Http.Cors
Imports SyvaLio
Imports System.Web.UI
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports TelviTo

Partial Public Class frmWebContentMain
    Inherits WC_WindowsForm

    Private Sub GetSetUp()
        Try

            'set connection string for each data adapter on form from General Settings...
            Dim adminData As New IG_Data("")
            SqlConnection1.ConnectionString = adminData.ConnectionString
            SqlConnection2.ConnectionString = adminData.ConnectionString

            dgAffCodes.ContextMenu = ContextMenu1
            dgDataExport.ContextMenu = ContextMenu2
            dgAnnonymousWebInterestTypes.ContextMenu = ContextMenu3

            Dim obj_FormSetUp As New FormSetUp
            obj_FormSetUp.ApplyDefaults(Me)

            txtHTML.AcceptsTab = True
            txtHTML.AcceptsReturn = True

            Dim w As New IG_WebUtilities
            mstr_WebsiteRootFolder = w.GetWebsiteRootFolder

            'fill out content types
            Dim daContentType As SqlDataAdapter = adminData.GetDataAdapter("Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC")
            daContentType.Fill(DsWebContentType1.Tables(0))

            'load up users
            Dim daUsers As SqlDataAdapter = adminData.GetDataAdapter("Select Username, UserNum from Users order By Username ASC")
            daUsers.Fill(DsUserPickList1.Tables(0))

            'load up ddReferral types
            ddReferralType.Items.Add("")

            adminData.OpenDataReader("Select ReferralType From Referraltype Order By ReferralType ASC")
            With adminData.DataReader
                Do While .Read
                    ddReferralType.Items.Add(.GetString(0))
                Loop
            End With
            adminData.CloseDataReader()

            'load up affiliations
            adminData.OpenDataReader("Select AffCode From Affiliation Order By AffCode ASC")
            With adminData.DataReader
                Do While .Read
                    ddAffCodes.Items.Add(.GetString(0))
                Loop
            End With
            adminData.CloseDataReader()

            adminData.Dispose()

            'setup user roles combo...
            Dim mobj_UserRole As New IG_UserRole
            ddUserRole.DataSource = mobj_UserRole.GetUserRoles(True)
            ddUserRole.DisplayMember = "Role"
            ddUserRole.ValueMember = "RoleID"

            GetWebContent()
            GetWebContentChildRecords()
            GetWebContentAffiliations()

            EnableDisableContentFormatDetailsControls()

            If mbol_DialogMode = True Then
                cmdNew.Enabled = False
                cmdDelete.Enabled = False
                cmdLookup.Enabled = False
            End If

            Dim mobj_ProductLicenseManager As BelreNo.WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()
            If mobj_ProductLicenseManager.HasSyvaTixCore Then
                TabControl1.Controls.Remove(TabPage5)
            End If

            If mobj_ProductLicenseManager.HasAdvancedWebContentRecords = False Then
                ddReferralType.Visible = False
                ReferralTypeLabel.Visible = False
            End If

            If mobj_ProductLicenseManager.HasWebContentCanRestrictAffiliations = False Then
                chkRestrictForAffiliations.Visible = False
            End If

            mbol_InitalLoadComplete = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub RefreshData()

        mbol_InitalLoadComplete = False

        GetWebContent()
        GetWebContentChildRecords()
        GetWebContentAffiliations()

        EnableDisableContentFormatDetailsControls()

        If mbol_DialogMode = True Then
            cmdNew.Enabled = False
            cmdDelete.Enabled = False
            cmdLookup.Enabled = False
        End If

        mbol_InitalLoadComplete = True

    End Sub

    Public Sub GetWebContent()
        Try

            'clear current data...
            DsWebContent1.Clear()
            'this is the current position of the bindingsource...
            Dim current_position As Integer = 0
            If bsWebContent.Position >= 0 Then
                current_position = bsWebContent.Position
            End If

            If mary_ContentIDs.Count = 0 Then
                Throw New Exception("Please add at least one WebContent record.")
            End If

            Dim mobj_data As New IG_Data("")


            Dim str_NumList As String = ""
            For Each int_ContentID As Integer In mary_ContentIDs
                If str_NumList = "" Then
                    str_NumList = " ContentID in (" + int_ContentID.ToString
                Else
                    str_NumList += "," + int_ContentID.ToString
                End If
            Next

            str_NumList += ")"

            mobj_data.SetCommandTimeout(120)


            Dim str_Select As String = "Select WebContent.ContentID, WebContent.ContentTitle, WebContent.ContentDescr, WebContent.ContentFormat, WebContent.FileType, WebContent.ContentTypeID, WebContent.HTML, WebContent.ReferralType, WebContent.ProfileID, WebContent.Expires, " & _
                   "WebContent.DateExpires, WebContent.Approved, WebContent.ApprovedBy, WebContent.ApprovedDate, " & _
                   "WebContent.RestrictForMembersOnly, WebContent.RestrictForAffiliations, WebContent.MenuText, WebContent.MetaKeywords, " & _
                   "WebContent.MetaDescription, WebContent.PageTitle, WebContent.ContentDate, WebContent.ChangedBy, WebContent.DateCreated, " & _
                   "WebContent.DateChanged, WebContent.RestrictedMessage, WebContent.ShowRestrictedAsTeaser, WebContent.ReportDirectExport, WebContent.ReportDirectExportType, WebContent.NotifyEmail, " & _
                   "WebContent.Internal, WebContent.StartDate, WebContent.SQl, WebContent.SQLDirectExportType, WebContent.RoleID From WebContent Where " + str_NumList
            Dim daWebContent As SqlDataAdapter = mobj_data.GetDataAdapter(str_Select)

            daWebContent.Fill(DsWebContent1.Tables(0))
            mobj_data.Dispose()

            If DsWebContent1.Tables(0).Rows.Count > 0 Then
                bsWebContent.Position = current_position

                GetWebContentURL()
            End If

            For Each dr As System.Data.DataRow In DsWebContent1.Tables(0).Rows

                Dim mobj_Session_Activity = New IG_WC_Session_Activity
                mobj_Session_Activity.ActivityDate = DateTime.Now.ToString
                mobj_Session_Activity.ActivityName = Me.Name
                mobj_Session_Activity.ActivityType = "SmartClient"
                mobj_Session_Activity.FunctionName = ""
                mobj_Session_Activity.ModuleName = ""
                mobj_Session_Activity.ReportPath = ""
                mobj_Session_Activity.UniqueIDName = "ContentID"
                mobj_Session_Activity.UniqueIDValue = dr("ContentID").ToString
                mobj_Session_Activity.SessionID = sint_WC_SessionID
                mobj_Session_Activity.InsertWC_Session_Activity()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetWebContentChildRecords()

        Cursor = Cursors.WaitCursor

        Try
            'load up sub record stuff...
            If DsWebContent1.Tables.Count > 0 Then
                If DsWebContent1.Tables(0).Rows.Count > 0 Then
                    If mbol_InitalLoadComplete = True And txtContentID.Text.Trim <> "" Then

                        GetWebContentURL()

                        EnableDisableContentFormatDetailsControls()

                        'only get data for selected tab...
                        Select Case TabControl1.SelectedTab.Text.Trim.ToUpper
                            Case "FILE CONTENT"
                                GetWebContentReportParameters()
                            Case "DATA EXPORT"
                                GetDataExportParameters()
                            Case "ANNONYMOUS WEB INTERESTS"
                                GetAnnonymousWebInterests()
                        End Select
                        Select Case TabControl2.SelectedTab.Text.Trim.ToUpper
                            Case "RESTRICTIONS"
                                GetWebContentAffiliations()
                            Case "CONTENT VIEWS"
                                GetWebContentViews()
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception
            'record error in the database
            Dim Error_Log As New IG_Error
            With Error_Log
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException Is Nothing = False Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub ddNavigator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddNavigator.SelectedIndexChanged
        GetWebContentChildRecords()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        bsWebContent.MoveNext()
        GetWebContentChildRecords()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        bsWebContent.MovePrevious()
        GetWebContentChildRecords()
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        bsWebContent.MoveFirst()
        GetWebContentChildRecords()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        bsWebContent.MoveLast()
        GetWebContentChildRecords()
    End Sub


    Private Sub GetWebContentViews()

        Try
            Dim mobj_data As New IG_Data
            DsWebContentViews1.Clear()
            Dim daWebContentViews As SqlDataAdapter = mobj_data.GetDataAdapter("Select ID, ContentID, DateAndTime, ProfileID, ISNULL((Select reportname from Profile Where Profile.ProfileID = WebContentViews.ProfileID), '') As ReportName  From WebContentViews Where ContentID = " + CInt(txtContentID.Text).ToString)
            daWebContentViews.Fill(DsWebContentViews1.Tables(0))
            mobj_data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub GetWebContentAffiliations()
        Try
            DsWebContentAffCodes1.Clear()
            Dim mobj_data As New IG_Data

            Dim daAffCodes As SqlDataAdapter = mobj_data.GetDataAdapter("Select AffCode, ContentID, ID From WebContentAffCodes Where ContentID = " + CInt(txtContentID.Text).ToString)
            daAffCodes.Fill(DsWebContentAffCodes1.Tables(0))

            mobj_data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    
    Private Sub GetAnnonymousWebInterests()

        Try


            ''------------------------------------------------------------------------------
            ''code for grid, do not edit unless you are going to update the designer code too
            ''------------------------------------------------------------------------------
            Dim mobj_Data As New IG_Data

            Dim dt As New DataTable

            dgAnnonymousWebInterestTypes.DataSource = dt

            Dim str_GetWebContentAnnonymousWebInterestsTypes As String = "Select ISNULL((Select AnnonymousWebInterestType.InterestType from AnnonymousWebInterestType Where AnnonymousWebInterestType.InterestTypeID = WebContentAnnonymousWebInterestTypes.InterestTypeID), '') As InterestType, WebContentAnnonymousWebInterestTypes.InterestTypeID, WebContentAnnonymousWebInterestTypes.ID, WebContentAnnonymousWebInterestTypes.ContentID  From WebContentAnnonymousWebInterestTypes Where ContentID = " + CInt(txtContentID.Text).ToString

            Dim da As SqlDataAdapter = mobj_Data.GetDataAdapter(str_GetWebContentAnnonymousWebInterestsTypes)
            da.Fill(dt)

            If mbol_FirstAnnonymousWebInterestsDataLoad = True Then
                da = mobj_Data.GetDataAdapter("Select AnnonymousWebInterestType.InterestType, AnnonymousWebInterestType.InterestTypeID From AnnonymousWebInterestType Order By AnnonymousWebInterestType.InterestType ASC")
                da.Fill(dsWebContentAnnonymousWebInterestTypesDropDown.Tables(0))

                dgAnnonymousWebInterestTypes.Columns("InterestType").Width = 400
                dgAnnonymousWebInterestTypes.Columns("InterestType").Title = "Interest Type"
                dgAnnonymousWebInterestTypes.Columns("InterestTypeID").Width = 125
                dgAnnonymousWebInterestTypes.Columns("InterestTypeID").Title = "Interest Type ID"
                dgAnnonymousWebInterestTypes.Columns("ContentID").Visible = False
                dgAnnonymousWebInterestTypes.Columns("ID").Visible = False
            End If
            mbol_FirstAnnonymousWebInterestsDataLoad = False

            mobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetWebContentURL()
        Try
            If DsWebContent1.Tables.Count > 0 Then
                If DsWebContent1.Tables(0).Rows.Count > 0 Then
                    If CInt(DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentID")) > 0 Then
                        txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot + mstr_WebsiteRootFolder + "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" + DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentID").ToString
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub GetDataExportParameters()
        Try
            DsWebContentDataExportParameters1.Tables(0).Rows.Clear()
            Dim mobj_data As New IG_Data


            Dim daDataExportParams As SqlDataAdapter = mobj_data.GetDataAdapter("Select * From WebContentDataExportParameters Where ContentID = " + CInt(DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentID")).ToString)
            daDataExportParams.Fill(DsWebContentDataExportParameters1.Tables(0))


            mobj_data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetWebContentReportParameters()

        lblLoadParameters.Text = "Loading Parameters..."

        Application.DoEvents()

        Try
            DsWebContentReportParameters1.Tables(0).Rows.Clear()

            'only do this for WEB CONTENT RECORDS of format report

            If DsWebContent1.Tables.Count > 0 Then
                If DsWebContent1.Tables(0).Rows.Count > 0 Then
                    If DsWebContent1.Tables(0).Rows(bsWebContent.Position)("FileType").ToString.ToUpper.Trim = ".RPT" Then


                        Dim mobj_report_parameters As New IG_WebContentReportParameters
                        Dim mobj_data As New IG_Data
                        Dim int_ContentID As Integer = DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentID")
                        Dim i As Integer = 0
                        For Each ReportParameterName As String In mobj_report_parameters.GetReportParameters(int_ContentID)
                            Dim dr As System.Data.DataRow = DsWebContentReportParameters1.Tables(0).NewRow
                            dr("ParameterName") = ReportParameterName
                            dr("ContentID") = int_ContentID
                            dr("ParameterValues") = ""
                            dr("ID") = i + 1
                            mobj_data.OpenDataReader("Select ID, ParameterValues From WebContentReportParameters Where ParameterName = '" + ReportParameterName.Replace("'", "''") + "'")
                            With mobj_data.DataReader
                                Do While .Read
                                    dr("ID") = .GetInt32(0)
                                    dr("ParameterValues") = .GetString(1)
                                Loop
                            End With
                            mobj_data.CloseDataReader()
                            DsWebContentReportParameters1.Tables(0).Rows.Add(dr)
                            i += 1
                        Next


                        mobj_data.Dispose()

                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        lblLoadParameters.Text = ""

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Cursor = Cursors.WaitCursor
        Try
            Dim response As DialogResult
            response = MessageBox.Show("Are you sure you want to save the Web Content?", "message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If response = DialogResult.Yes Then
                Validate()
                SaveWebContent()
                MessageBox.Show("Web Content Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                If mbol_DialogMode = True Then
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        Catch ex As Exception

            'record error in the database
            Dim Error_Log As New IG_Error
            With Error_Log
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException Is Nothing = False Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdFileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileLookUp.Click

        Cursor = Cursors.WaitCursor

        Dim obj_ProgressBar As New IG_ProgressBar
        With obj_ProgressBar
            Try
                Dim afile As String = ""
                OpenFileDialog1.ShowDialog()
                If OpenFileDialog1.FileName <> "OpenFileDialog1" And OpenFileDialog1.FileName <> "" Then
                    afile = OpenFileDialog1.FileName

                    CheckForValidMediaType()

                    Dim FI As New IO.FileInfo(afile)
                    If FI.Exists = True Then

                        If ddContentFormat.Text.ToUpper = "REPORT" Then

                            If FI.Extension.ToUpper.Trim <> ".RPT" Then
                                Throw New Exception("Please select a valid .rpt file for a report.")
                            Else
                                Dim mobj_report_parameters As New IG_WebContentReportParameters
                                Dim int_ContentID As Integer = txtContentID.Text
                                mobj_report_parameters.ClearCurrentReportParameters(int_ContentID)

                                MessageBox.Show("You must re-enter any default parameter values after the save is complete.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If

                        If ddContentFormat.Text.ToUpper = "MEDIA" Then
                            Dim objWC_Content As New IG_WebContent
                            If objWC_Content.IsMediaFileSupported(FI.Extension.ToUpper.Trim) = False Then
                                Throw New Exception("The file type you selected is not a supported media file type.  The file type must be " + objWC_Content.GetSupportedMediaFileTypeExtensionsAsString())
                            End If
                        End If

                        Dim mobj_WebContent As New IG_WebContent

                        .ShowProgressBar()
                        mobj_WebContent.ContentID = txtContentID.Text
                        mobj_WebContent.ContentFilePath = afile
                        mobj_WebContent.FileType = Path.GetExtension(afile)
                        mobj_WebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        mobj_WebContent.DateChanged = DateTime.Now.ToString

                        mobj_WebContent.UpdateWebContentFile()

                        GetWebContent()
                        GetWebContentChildRecords()

                        MessageBox.Show("Web Content File Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("Please select a valid file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End If
            Catch ex As Exception

                'record error in the database
                Dim Error_Log As New IG_Error
                With Error_Log
                    .ErrorDate = Date.Now.ToString
                    .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    .StackTrace = ex.StackTrace
                    .ErrorMessage = ex.Message
                    If ex.InnerException Is Nothing = False Then
                        .InnerException = ex.InnerException.ToString
                    End If
                    .FormName = Me.Name
                    .RecordError()
                End With
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                .CloseProgressBar()
                obj_ProgressBar = Nothing
            End Try
        End With

        Cursor = Cursors.Default

    End Sub

    Private Sub Validate()
        Try
            CheckForValidMediaType()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckForValidMediaType()
        Dim objWC_Content As New IG_WebContent
        Try
            'we only need to validate this if the properties have been loaded...
            If DsWebContent1.Tables.Count > 0 Then
                If DsWebContent1.Tables(0).Rows.Count > 0 Then

                    If DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentFormat").ToString.ToUpper = "MEDIA" Then
                        If objWC_Content.IsMediaFileSupported(DsWebContent1.Tables(0).Rows(bsWebContent.Position)("FileType").ToString.ToUpper) = False Then
                            Throw New Exception("The file type you selected is not a supported media file type.  The file type must be " + objWC_Content.GetSupportedMediaFileTypeExtensionsAsString())
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Content = Nothing
        End Try
    End Sub

    Private Sub EnableDisableContentFormatDetailsControls()

        Try

            'content format options
            '(UPPER='REPORT', LOWER='Report')
            '(UPPER='RSS', LOWER='RSS')
            '(UPPER='HTML', LOWER='HTML')
            '(UPPER='DOCUMENT', LOWER='Document')
            '(UPPER='MEDIA', LOWER='Media')


            If DsWebContent1.Tables.Count > 0 Then
                If DsWebContent1.Tables(0).Rows.Count > 0 Then
                    Select Case DsWebContent1.Tables(0).Rows(bsWebContent.Position)("ContentFormat").ToString.ToUpper.Trim
                        Case "REPORT"
                            grpHTML.Enabled = False
                            grpFile.Enabled = True
                            grpReportFile.Enabled = True
                            lnkOpenFile.Enabled = False
                            OpenFileDialog1.Filter = "Report Files|*.rpt|All Files|*.*"
                        Case "DOCUMENT"
                            grpHTML.Enabled = False
                            grpFile.Enabled = True
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = True
                        Case "MEDIA"
                            grpHTML.Enabled = False
                            grpFile.Enabled = True
                            grpDataExport.Enabled = False
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = True

                            'dynamically build up the filter...
                            Dim objWC_Content As New IG_WebContent
                            Dim str_Filter As String = ""

                            For Each str_Ext As String In objWC_Content.GetSupportedMediaFileTypeExtensions
                                If str_Filter = "" Then
                                    str_Filter = "Media Files|*" + str_Ext
                                Else
                                    str_Filter += ";*" + str_Ext
                                End If
                            Next
                            str_Filter += "|All Files|*.*"
                            OpenFileDialog1.Filter = str_Filter

                        Case "HTML"
                            grpHTML.Enabled = True
                            grpFile.Enabled = False
                            grpDataExport.Enabled = False
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = True
                        Case "RSS"
                            grpHTML.Enabled = True
                            grpFile.Enabled = False
                            grpDataExport.Enabled = False
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = True
                        Case "EXPORT"
                            grpHTML.Enabled = False
                            grpFile.Enabled = False
                            grpDataExport.Enabled = True
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = False
                        Case Else
                            OpenFileDialog1.Filter = "All Files|*.*"
                            grpHTML.Enabled = False
                            grpFile.Enabled = True
                            grpDataExport.Enabled = False
                            grpReportFile.Enabled = False
                            lnkOpenFile.Enabled = True
                    End Select

                    EnableDisableRestrictionUI()
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub SaveWebContent()


        Try

            bsWebContent.EndEdit()

            CheckForValidMediaType()

            Dim mobj_WebContentManager As New WC_WebContentManager

            Dim mobj_WebContent As New IG_WebContent


            For Each dr As System.Data.DataRow In DsWebContent1.Tables(0).Rows

                dr.EndEdit()

                Dim int_ContentID As Integer = dr("ContentID")

                If dr.RowState <> DataRowState.Unchanged Then
                    dr("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                    dr("DateChanged") = Date.Now

                    mobj_WebContentManager.ClearDirectoryCacheIfNecessaryForWebContentRecord(int_ContentID)

                End If
            Next

            daWebContent.Update(DsWebContent1)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click

        Cursor = Cursors.WaitCursor

        Dim frm_BrowseForProfile As New frmProfilesBrowser
        With frm_BrowseForProfile

            .MdiParent = Me.MdiParent
            .WindowState = FormWindowState.Maximized
            .CallingFormsName = Me.Name
            .CallingFormsControlToPopulate = "txtProfileLookUpReturnTextBox"
            .MultipleProfilesToReturn = False
            .ShowInSelvaTix()

        End With

        Cursor = Cursors.Default

    End Sub

End Class
