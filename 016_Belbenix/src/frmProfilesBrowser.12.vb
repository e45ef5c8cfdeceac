' Builds the SQL for the profile search grid and handles the grid's context menu, saved data views
' and the return of chosen profiles to the calling form. GetWhereClause either limits results to a
' given list of profile IDs or joins the non-blank fragments from the per-criterion builders with
' AND. GetFromTableClause starts from a base FROM clause and adds LEFT OUTER JOINs only for the
' columns the grid settings turn on. GetDefinedProfileSQL puts those pieces together with a stored
' defined view's joins and filter. Run buttons pass the finished SQL to GetProfiles, and
' PopulateCallingFormsListBox writes the chosen IDs back and then closes this form.
Imports BelreNo
Imports TeltaTia
Imports Xceed.Grid
Imports Belbenix.DSI_Common.DSI_Common_Functions

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Imports Belbenix.ProfileDisplay
Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

#Region " Member Variables "

#End Region

#Region " Controls "

    ''' <summary>
    ''' Holds the saved data views. cmdRun_Click reads SQLText from this dataset's first table, at
    ''' the BindingContext position of its "DataView" member.
    ''' </summary>
    Public WithEvents DsDataView1 As dsDataView
    ''' <summary>
    ''' This label, the description box and the save and cancel buttons make up the save-data-view
    ''' panel. cmdSetCurrentDataSetAsDataView shows the panel, and cmdCancel or a successful save
    ''' hides it.
    ''' </summary>
    Public WithEvents lblDataViewDescr As System.Windows.Forms.Label
    Public WithEvents txtDataViewDescr As System.Windows.Forms.TextBox
    Public WithEvents cmdSaveDataView As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Table 0 holds the rows shown in the result grid. MenuItem2_Click removes rows through
    ''' Rows.Find, which needs this table to have a primary key on the profile ID.
    ''' </summary>
    Public WithEvents DsProfileSelector1 As dsProfileSelector

#End Region

#Region "WHERE Clause"
    ''' <summary>
    ''' Returns either an empty string or text that starts with " WHERE". When aryProfileIDs is
    ''' passed, all form criteria are ignored and only the ID list is used.
    ''' </summary>
    Private Function GetWhereClause(Optional ByVal aryProfileIDs As ArrayList = Nothing) As String

        Dim strWhere As String = ""

        If aryProfileIDs IsNot Nothing Then
            ' The IG_Data instance is created with an empty argument only so its
            ' list-to-comma-string helper can be called.
            Dim IG_Data As New IG_Data("")
            strWhere = " WHERE Profile.ProfileID in (" + IG_Data.ConvertArraylistToCommaSeperatedString(aryProfileIDs) + ")"

        Else

            'search criteria 
            Dim strProfileWhere As String = GetProfileWhereClause()
            Dim strAffProWhere As String = GetAffProWhereClause()
            Dim strCategoryWhere As String = GetCategoryWhereClause()
            Dim strSubCategoryWhere As String = GetSubCategoryWhereClause()
            Dim strBillingWhere As String = GetBillingWhereClause()
            Dim strMemberActivityWhere As String = GetMemberActivityWhereClause()
            Dim strCapWizWhere As String = GetCapWizWhereClause()
            Dim strAdvancedWhere As String = GetAdvancedWhereClause()
            Dim strProfileTypeWhere As String = GetProfileTypeWhereClause()
            Dim strHbaWhere As String = GetHbaWhere()
            Dim strEventIdWhereClause As String = GetEventIdWhereClause()
            Dim strVoterVoiceWhereClause As String = GetVoterVoiceWhereClause()

            ' Each builder's fragment is added only when it is non-blank, in a fixed order.
            ' Fragments are inserted as-is, with no added parentheses, so a fragment that contains
            ' a top-level OR must bracket itself for the AND to cover the whole fragment.
            Dim aryWhere As New ArrayList
            If Trim(strProfileWhere) <> "" Then
                aryWhere.Add(strProfileWhere)
            End If
            If Trim(strAffProWhere) <> "" Then
                aryWhere.Add(strAffProWhere)
            End If
            If Trim(strCategoryWhere) <> "" Then
                aryWhere.Add(strCategoryWhere)
            End If
            If Trim(strSubCategoryWhere) <> "" Then
                aryWhere.Add(strSubCategoryWhere)
            End If
            If Trim(strBillingWhere) <> "" Then
                aryWhere.Add(strBillingWhere)
            End If
            If Trim(strMemberActivityWhere) <> "" Then
                aryWhere.Add(strMemberActivityWhere)
            End If
            If Trim(strCapWizWhere) <> "" Then
                aryWhere.Add(strCapWizWhere)
            End If
            If Trim(strAdvancedWhere) <> "" Then
                aryWhere.Add(strAdvancedWhere)
            End If
            If Trim(strProfileTypeWhere) <> "" Then
                aryWhere.Add(strProfileTypeWhere)
            End If
            If Trim(strHbaWhere) <> "" Then
                aryWhere.Add(strHbaWhere)
            End If
            If Trim(strEventIdWhereClause) <> "" Then
                aryWhere.Add(strEventIdWhereClause)
            End If

            ' IsNullOrWhiteSpace and the Trim(...) <> "" tests above skip the same inputs, because
            ' VB's Trim turns Nothing into "".
            If Not (String.IsNullOrWhiteSpace(strVoterVoiceWhereClause)) Then
                aryWhere.Add(strVoterVoiceWhereClause)
            End If

            If aryWhere.Count = 0 Then
                strWhere = ""
            Else
                ' Example: if only the category fragment "A" and the billing fragment "B" are
                ' non-blank, the result is " WHERE A AND B". The leading space lets callers append
                ' it directly after a FROM clause.
                For i As Integer = 0 To aryWhere.Count - 1
                    If i = 0 Then
                        strWhere += " WHERE " & aryWhere(i).ToString()
                    Else
                        strWhere += " AND " & aryWhere(i).ToString()
                    End If
                Next
            End If

            aryWhere = Nothing

        End If

        Return strWhere

    End Function
#End Region

#Region "From Table Clause"
    ''' <summary>
    ''' The base clause depends on the inactive-billing checkbox. Each later join is added only when
    ''' a grid setting or flag needs its columns, so turning off a column also removes its join.
    ''' </summary>
    Private Function GetFromTableClause() As String

        Dim strFrom As String

        Dim IG_CommonDataViews As New IG_CommonDataViews

        If chkInactiveBilling.Checked Then
            strFrom = IG_CommonDataViews.GetProfileSelectorFromTableIncludeInactiveBillingsClause()
        Else
            strFrom = IG_CommonDataViews.GetProfileSelectorFromTableClause(True)
        End If

        ' mbol_IncludeBillingTable is a form-level flag. When it is set, BILLING columns become
        ' available to criteria or fields that reference them.
        If mbol_IncludeBillingTable Then
            strFrom += " LEFT OUTER JOIN BILLING ON PROFILE.ProfileID = BILLING.ProfileID"
        End If

        ' The units view is joined only for apartment associations, and then only when the flag or
        ' the ShowUnits column asks for it.
        If WC_AssociationInfoManager.IsApartmentAssociation AndAlso (mbol_IncludeNumberOfUnitsView OrElse mobj_ProfileSelectorGridSettings.ShowUnits) Then
            strFrom += " LEFT OUTER JOIN Profile_VelvetixNumberOfUnits_View ON PROFILE.ProfileID = Profile_VelvetixNumberOfUnits_View.ProfileID"
        End If

        If mobj_ProfileSelectorGridSettings.ShowProfileType Then
            strFrom += " LEFT OUTER JOIN ProfileType ON Profile.ProfileTypeId = ProfileType.Id"
        End If

        If mobj_ProfileSelectorGridSettings.ShowManagementCompany OrElse mobj_ProfileSelectorGridSettings.ShowOwner Then
            strFrom += " LEFT OUTER JOIN VertAptAssoc_Property_View ON Profile.ProfileId = VertAptAssoc_Property_View.Profile_ProfileId"
        End If

        ' Listing matches only the primary, active listing that either never expires or has a
        ' DateExpires later than now. ListingCategory and ListingType join on Listing columns, so
        ' they must stay inside this block, after the Listing join.
        If mobj_ProfileSelectorGridSettings.ShowPrimaryCategory OrElse mobj_ProfileSelectorGridSettings.ShowDetailListingLevel OrElse mobj_ProfileSelectorGridSettings.ShowListingLevel Then
            strFrom += " LEFT OUTER JOIN Listing ON Profile.ProfileID = Listing.ProfileID and Listing.PrimaryListing = 1 AND Listing.Active = 1 AND (Listing.Expires = 0 or (Listing.Expires =  1 AND Listing.DateExpires > GetDate()))"
            If mobj_ProfileSelectorGridSettings.ShowPrimaryCategory Then
                strFrom += " LEFT OUTER JOIN ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID"
            End If
            If mobj_ProfileSelectorGridSettings.ShowDetailListingLevel OrElse mobj_ProfileSelectorGridSettings.ShowListingLevel Then
                strFrom += " LEFT OUTER JOIN ListingType ON Listing.ListingTypeId = ListingType.ListingTypeID"
            End If
        End If

        If mobj_ProfileSelectorGridSettings.ShowRelatedOrganization OrElse mobj_ProfileSelectorGridSettings.ShowRole Then
            ' The join keeps only rows with RowNum = 1. If RowNum numbers rows within each
            ' profile, each profile contributes at most one row to the grid. The other
            ' RowNum-filtered joins below work the same way.
            strFrom += " LEFT OUTER JOIN RelatedOrganizationCte ON Profile.ProfileId = RelatedOrganizationCte.ProfileID AND RelatedOrganizationCte.RowNum = 1"
        End If

        If mobj_ProfileSelectorGridSettings.ShowNonDuesBillings Then
            strFrom += " LEFT OUTER JOIN NonDuesAnualCte ON Profile.ProfileId = NonDuesAnualCte.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowDuesDatePaid Then
            strFrom += " LEFT OUTER JOIN LastDuesPaymentsCte ON Profile.ProfileId = LastDuesPaymentsCte.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowDuesAnchorMonth Then
            strFrom += " LEFT OUTER JOIN DuesAnchorMonthsCte ON Profile.ProfileId = DuesAnchorMonthsCte.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowSumofAmountDue Then
            strFrom += " LEFT OUTER JOIN AmountDueTotalsCte ON Profile.ProfileId = AmountDueTotalsCte.ProfileID"
        End If

        ' When GetDefinedProfileSQL builds a query, it places the GetCtes output before the SELECT
        ' that uses these Cte-named sources.
        If mobj_ProfileSelectorGridSettings.ShowLastEventAttended Then
            strFrom += " LEFT OUTER JOIN AttendedEventsCte ON Profile.ProfileId = AttendedEventsCte.ProfileId AND AttendedEventsCte.RowNum = 1"
        End If
        If mobj_ProfileSelectorGridSettings.ShowLastEventSignedUpfor Then
            strFrom += " LEFT OUTER JOIN EventSignUpsCte ON Profile.ProfileId = EventSignUpsCte.ProfileID AND EventSignUpsCte.RowNum = 1"
        End If
        If mobj_ProfileSelectorGridSettings.ShowEventsPast12Months Then
            strFrom += " LEFT OUTER JOIN EventsAggregate ON Profile.ProfileId = EventsAggregate.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowReferralsPast12Months Then
            strFrom += " LEFT OUTER JOIN ReffaralCountCte ON Profile.ProfileId = ReffaralCountCte.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowLastLoginDate Then
            strFrom += " LEFT OUTER JOIN LastLoginCte ON Profile.ProfileId = LastLoginCte.ProfileID"
        End If
        If mobj_ProfileSelectorGridSettings.ShowLastContactDate OrElse mobj_ProfileSelectorGridSettings.ShowLastContactType Then
            strFrom += " LEFT OUTER JOIN ContactCte ON Profile.ProfileId = ContactCte.ProfileId AND ContactCte.RowNum = 1"
        End If
        If mobj_ProfileSelectorGridSettings.ShowContactsPast12Months Then
            strFrom += " LEFT OUTER JOIN ContactSumCte ON Profile.ProfileId = ContactSumCte.ProfileId"
        End If

        ' The HBA data join is needed only when this is an HBA association and the HBA selector
        ' has selections.
        If WC_AssociationInfoManager.IsHba Then
            If mobj_HbaProfileSelector.HasSelections Then
                strFrom += " LEFT OUTER JOIN VertHba_ProfileData ON PROFILE.ProfileID = VertHba_ProfileData.ProfileID"
            End If
        End If

        Return strFrom

    End Function

#End Region


    ''' <summary>
    ''' Marks every data row in the grid as selected.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Dim dr As DataRow

        For Each dr In dgProfiles.DataRows
            DirectCast(dr, Row).IsSelected = True
        Next

    End Sub

    ''' <summary>
    ''' Removes the selected rows from the result dataset. IDs are gathered first so that rows are
    ''' not deleted while the grid's row collection is being enumerated.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Try
            Dim dr As DataRow

            'build an arraylist of all the selected prfileids
            Dim arySelectedProfileIDs As New ArrayList

            For Each dr In dgProfiles.DataRows

                If DirectCast(dr, Row).IsSelected Then

                    ' The ProfileId cell value is converted to Integer so it matches the primary
                    ' key type that Rows.Find looks up.
                    arySelectedProfileIDs.Add(CType(DirectCast(dr, CellRow).Cells("ProfileId").Value, Integer))

                End If

            Next

            Dim IDs As Integer
            'loop through the profile id selection and delete them from the profile id table
            For Each IDs In arySelectedProfileIDs
                ' Rows.Find returns Nothing when no row has that key, so Delete would throw. The
                ' Catch block rethrows that exception.
                Me.DsProfileSelector1.Tables(0).Rows.Find(IDs).Delete()
            Next

            ' Deleted rows stay in Rows until AcceptChanges removes them. Without this step the
            ' record count below would still include them.
            Me.DsProfileSelector1.Tables(0).AcceptChanges()

            Me.lblRecordCount.Text = "Record Count: " + Me.DsProfileSelector1.Tables(0).Rows.Count.ToString

        Catch ex As Exception

            Throw ex

        End Try


    End Sub

    ''' <summary>
    ''' Passes the selected profile IDs, as strings, into the add-to-affiliation form's list, then
    ''' shows that form modally.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Dim frm As New frmAddProfilesToAffiliation
        frm.WindowState = FormWindowState.Normal

        For Each dr As DataRow In dgProfiles.DataRows

            If DirectCast(dr, Row).IsSelected Then

                frm.lstProfileIDs.Items.Add(DirectCast(dr, CellRow).Cells("ProfileId").Value.ToString)

            End If

        Next

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Works the same way as MenuItem3_Click, but uses the form that removes profiles from an
    ''' affiliation.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click

        Dim frm As New frmRemoveProfilesToAffiliation
        frm.WindowState = FormWindowState.Normal

        For Each dr As DataRow In dgProfiles.DataRows

            If DirectCast(dr, Row).IsSelected Then

                frm.lstProfileIDs.Items.Add(DirectCast(dr, CellRow).Cells("ProfileId").Value.ToString)

            End If

        Next

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sends the ID, ASF value and address parts of each selected row to the map form. Each cell is
    ''' read with Value.ToString, so a cell whose Value is Nothing throws.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor

        Dim IG_ProgressBar As New IG_ProgressBar
        IG_ProgressBar.ShowProgressBar()

        Try

            Dim dr As DataRow
            Dim frm As New frmGoogleMap
            Dim IG_MapPoint As New IG_MapPoint


            For Each dr In dgProfiles.DataRows
                If DirectCast(dr, Row).IsSelected Then
                    frm.AddAddressToMap(DirectCast(dr, CellRow).Cells("ProfileId").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("ASF").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("Address1").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("Address2").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("City").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("State").Value.ToString, _
                                        DirectCast(dr, CellRow).Cells("Zip").Value.ToString)
                End If
            Next

            ' The map opens as a maximized child of this form's MDI parent, not as a dialog.
            frm.MdiParent = Me.MdiParent
            frm.WindowState = FormWindowState.Maximized
            frm.ShowInSelvaTix()

        Catch ex As Exception

            Throw ex

        End Try

        ' The progress bar closes and the cursor resets only when the Try block completes, because
        ' the Catch block rethrows.
        IG_ProgressBar.CloseProgressBar()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Every tab change reloads the dropdown items, with a wait cursor while it runs.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        GetDropDownItems()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The text is added to the list whose radio button is checked. If neither radio button is
    ''' checked, nothing is added. Duplicate entries are not checked for.
    ''' </summary>
    Private Sub cmdAddCatCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddCatCode.Click

        If Trim(ddCatCodes.Text) <> "" Then
            If Me.rdoIncludeCatCode.Checked = True Then
                lstIncludeCatCode.Items.Add(Me.ddCatCodes.Text)
            End If
            If Me.rdoExcludeCatCode.Checked = True Then
                lstExcludeCatCode.Items.Add(Me.ddCatCodes.Text)
            End If
        Else
            MessageBox.Show("Please select a Category Code to add", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as cmdAddCatCode_Click, but for sub-category codes and their
    ''' include/exclude lists.
    ''' </summary>
    Private Sub rdoAddSubCatCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAddSubCatCode.Click

        If Trim(ddSubCatCodes.Text) <> "" Then
            If Me.rdoIncludeSubCatCode.Checked = True Then
                lstIncludeSubCatCode.Items.Add(Me.ddSubCatCodes.Text)
            End If
            If Me.rdoExcludeSubCatCode.Checked = True Then
                lstExcludeSubCatCode.Items.Add(Me.ddSubCatCodes.Text)
            End If
        Else
            MessageBox.Show("Please select a Sub-Category Code to add", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the save panel with an empty description field.
    ''' </summary>
    Private Sub cmdSetCurrentDataSetAsDataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetCurrentDataSetAsDataView.Click

        Me.txtDataViewDescr.Text = ""
        Me.txtDataViewDescr.Visible = True
        Me.lblDataViewDescr.Visible = True
        Me.cmdSaveDataView.Visible = True
        Me.cmdCancel.Visible = True

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.txtDataViewDescr.Text = ""
        Me.txtDataViewDescr.Visible = False
        Me.lblDataViewDescr.Visible = False
        Me.cmdSaveDataView.Visible = False
        Me.cmdCancel.Visible = False

    End Sub

    ''' <summary>
    ''' The DialogResult is compared through its name, so only DialogResult.Yes passes. A view can
    ''' be saved only when GetWhereClause finds at least one criterion, but the stored SQL comes
    ''' from GetProfileSQLText(Nothing, Nothing).
    ''' </summary>
    Private Sub cmdSaveDataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveDataView.Click

        If MessageBox.Show("Are you sure you want to save this Data View?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            If GetWhereClause() <> "" Then

                Dim IG_DataView As New IG_DataView

                ' Both dates are stored as strings of the current local time.
                IG_DataView.DateChanged = Date.Now.ToString
                IG_DataView.DateCreated = Date.Now.ToString
                IG_DataView.DefaultView = 0
                IG_DataView.Descr = Me.txtDataViewDescr.Text
                IG_DataView.Path = ""
                IG_DataView.SQLText = GetProfileSQLText(Nothing, Nothing)
                IG_DataView.Username = WC_ApplicationManager.ApplicationInstance.WC_Username
                IG_DataView.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum

                ' Shows whatever text InsertDataView returns. The panel is then hidden and
                ' GetDataViews reloads the list.
                MessageBox.Show(IG_DataView.InsertDataView())

                Me.txtDataViewDescr.Text = ""
                Me.txtDataViewDescr.Visible = False
                Me.lblDataViewDescr.Visible = False
                Me.cmdSaveDataView.Visible = False
                Me.cmdCancel.Visible = False

                'refresh the data views
                GetDataViews()

                IG_DataView = Nothing
            Else
                MessageBox.Show("You must supply search criterion to save a data view.", "Mesaage", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Works only when a view is selected in the dropdown. That view's SelectedValue is used as the
    ''' ID to delete, and the list is reloaded afterward.
    ''' </summary>
    Private Sub cmdDeleteDataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteDataView.Click


        If Not Me.ddDataViews.SelectedValue Is Nothing Then

            If MessageBox.Show("Are you sure you want to delete this Data View?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                Dim IG_DataView As New IG_DataView
                IG_DataView.DataViewID = CInt(Me.ddDataViews.SelectedValue)
                MessageBox.Show(IG_DataView.DeleteDataView, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                IG_DataView = Nothing

                'refresh the data views
                GetDataViews()

            End If
        End If

    End Sub


    ''' <summary>
    ''' The SQL is taken from the DsDataView1 row at the current binding position, not looked up by
    ''' the dropdown's SelectedValue. The two agree only when the dropdown is bound through the same
    ''' binding context.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        Try

            If Not Me.ddDataViews.SelectedValue Is Nothing Then

                Dim objCommonDataViews As New IG_CommonDataViews


                Dim strSQL As String = Me.DsDataView1.Tables(0).Rows(Me.BindingContext(DsDataView1, "DataView").Position()).Item("SQLText").ToString

                'find the group info
                Dim strView As String = strSQL

                ' The stored SQL is run exactly as saved. Current form criteria are not applied.
                GetProfiles(strView)

            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Finds the open form named mstr_CallingFormsName and the control named
    ''' mstr_CallingFormsControlToPopulate on it. In multiple mode that control is treated as a
    ''' ListBox and filled with every ID. Otherwise it is treated as a TextBox, and because each ID
    ''' overwrites the text, it ends up holding the last ID.
    ''' </summary>
    Public Sub PopulateCallingFormsListBox(ByVal bolDataGridHasSelectedRows As Boolean)

        Dim foundForm As Form
        Dim c As Control
        Dim ce As Control
        Dim cc As Control
        Dim bolFound As Boolean = False

        Try

            For Each foundForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms

                If foundForm.Name = Me.mstr_CallingFormsName Then


                    foundForm.Activate()
                    For Each c In foundForm.Controls

                        ' Only two levels inside a TabControl or SplitContainer are searched, such
                        ' as a tab page and that page's direct children. A match there ends the
                        ' method through Exit Sub. A top-level match does not exit, so the loop
                        ' keeps running.
                        If TypeOf c Is TabControl Or TypeOf c Is SplitContainer Then
                            If c.HasChildren Then
                                For Each ce In c.Controls
                                    If ce.HasChildren Then
                                        For Each cc In ce.Controls
                                            If cc.Name = Me.mstr_CallingFormsControlToPopulate Then
                                                bolFound = True
                                                If Me.mbol_MultipleProfilesToReturn = True Then
                                                    DirectCast(cc, ListBox).Items.Clear()
                                                    For Each intProfileid As Object In GetProifileIDs(bolDataGridHasSelectedRows)
                                                        DirectCast(cc, ListBox).Items.Add(CStr(intProfileid))
                                                    Next
                                                    ' After Items.Clear, SelectedIndex is -1, so adding
                                                    ' 1 selects the first item (index 0). If no IDs were
                                                    ' added, index 0 does not exist and the assignment
                                                    ' throws.
                                                    DirectCast(cc, ListBox).SelectedIndex = DirectCast(cc, ListBox).SelectedIndex + 1
                                                    Exit Sub
                                                End If

                                                If Me.mbol_MultipleProfilesToReturn = False Then

                                                    DirectCast(cc, TextBox).Text = ""
                                                    For Each intProfileid As String In GetProifileIDs(bolDataGridHasSelectedRows)
                                                        DirectCast(cc, TextBox).Text = intProfileid
                                                    Next

                                                    Exit Sub

                                                End If

                                            End If
                                        Next

                                    End If
                                Next
                            End If
                        Else

                            If c.Name = Me.mstr_CallingFormsControlToPopulate Then
                                bolFound = True
                                If Me.mbol_MultipleProfilesToReturn = True Then
                                    DirectCast(c, ListBox).Items.Clear()
                                    For Each intProfileid As Object In GetProifileIDs(bolDataGridHasSelectedRows)
                                        DirectCast(c, ListBox).Items.Add(CStr(intProfileid))
                                    Next
                                    DirectCast(c, ListBox).SelectedIndex = DirectCast(c, ListBox).SelectedIndex + 1
                                End If

                                If Me.mbol_MultipleProfilesToReturn = False Then
                                    DirectCast(c, TextBox).Text = ""
                                    For Each intProfileid As String In GetProifileIDs(bolDataGridHasSelectedRows)
                                        DirectCast(c, TextBox).Text = intProfileid
                                    Next
                                End If

                            End If

                        End If

                    Next

                    ' The fallback is used when the manual walk found nothing. Controls.Find
                    ' searches every nesting level, and the empty Catch ignores failures such as
                    ' the control not being found or being the wrong type.
                    If bolFound = False Then
                        Try
                            Dim ctlFound As Control = foundForm.Controls.Find(mstr_CallingFormsControlToPopulate, True).FirstOrDefault()

                            If Me.mbol_MultipleProfilesToReturn = True Then
                                DirectCast(ctlFound, ListBox).Items.Clear()
                                For Each intProfileid As Object In GetProifileIDs(bolDataGridHasSelectedRows)
                                    DirectCast(ctlFound, ListBox).Items.Add(CStr(intProfileid))
                                Next
                                DirectCast(ctlFound, ListBox).SelectedIndex = DirectCast(ctlFound, ListBox).SelectedIndex + 1
                            Else
                                DirectCast(ctlFound, TextBox).Text = ""
                                For Each intProfileid As String In GetProifileIDs(bolDataGridHasSelectedRows)
                                    DirectCast(ctlFound, TextBox).Text = intProfileid
                                Next
                            End If
                        Catch
                        End Try
                    End If
                Else

                    'do nothing

                End If


            Next

        Catch ex As Exception

            Throw ex

        Finally

            c = Nothing
            ce = Nothing
            cc = Nothing
            foundForm = Nothing

            ' Close is in Finally, so this form closes after success, after an early Exit Sub and
            ' after an exception.
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Builds the query for the selected defined profile view. If nothing is selected, the user is
    ''' prompted and the method returns without querying.
    ''' </summary>
    Private Sub cmdDefinedProfileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefinedProfileSelect.Click


        Me.Cursor = Cursors.WaitCursor

        Dim strView As String = GetDefinedProfileSQL()
        If strView = "" Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        GetProfiles(strView)
        cmdSelect.Focus()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns "" when no defined view is chosen. Otherwise the result is the CTEs, a space, then
    ''' the SELECT fields, " From " and the base joins, then the view's extra joins and finally "
    ''' WHERE " with its stored filter. The form's own criteria from GetWhereClause are not
    ''' included.
    ''' </summary>
    Public Function GetDefinedProfileSQL() As String


        If Me.ddDefinedProfileSelect.SelectedItem Is Nothing Then

            Return ""

        Else

            If Me.ddDefinedProfileSelect.SelectedItem.Row Is Nothing = True Then
                'If selecteditem row = nothing then no group has been selected from the dropdown
                Return ""
            Else

                Dim row As System.Data.DataRow = CType(ddDefinedProfileSelect.SelectedItem.Row, System.Data.DataRow)

                Dim sqlView As String = GetProfileFields()
                sqlView += " From " + GetFromTableClause()
                ' The CTE text is prepended only after the SELECT and FROM are assembled, so it
                ' ends up ahead of the SELECT in the final SQL.
                sqlView = GetCtes(Nothing) + " " + sqlView

                ' IsDBNull is checked first because CType cannot convert DBNull to String. The
                ' extra joins must come after the generated FROM and before any WHERE.
                If Not IsDBNull(row("DataViewSQL_From_Additional")) AndAlso Not String.IsNullOrWhiteSpace(CType(row("DataViewSQL_From_Additional"), String)) Then
                    'Add the defined view's join statements into the sql view.
                    sqlView += " " + CType(row("DataViewSQL_From_Additional"), String)
                End If

                ' A blank or null stored filter leaves out the WHERE keyword, so the query returns
                ' every profile the joins allow.
                If Not IsDBNull(row("DataViewSQL_Where")) AndAlso Not String.IsNullOrWhiteSpace(CType(row("DataViewSQL_Where"), String)) Then
                    'Add the defined view's restrictions into the sql view.
                    sqlView += " WHERE " + CType(row("DataViewSQL_Where"), String)
                End If

                Return sqlView

            End If


        End If


    End Function

    ''' <summary>
    ''' All clearing work is delegated to ClearAllSearchCriteria.
    ''' </summary>
    Private Sub cmdClearAllSearchCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAllSearchCriteria.Click
        ClearAllSearchCriteria()
    End Sub

End Class
