' Sets up and opens a profile search browser. A caller sets the lookup, calling-form and
' multiple-return properties, and can queue default profile IDs, before the form loads. The Load
' handler runs GetSetUp and then picks which initial Search to run. GetSetUp reads configuration,
' product licenses and association type to add, remove or relabel tabs. It also restores the saved
' search operator, loads any queued default profiles into the grid and hides menu items by
' security rights. The m-prefixed and underscore fields hold state shared across the partial
' class.
Imports BelreNo
Imports SyvaLio

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    Public WithEvents ddDefinedProfileSelect As System.Windows.Forms.ComboBox
    Public WithEvents cmdClearAllSearchCriteria As System.Windows.Forms.Button

    Public Property MultipleProfilesToReturn() As Boolean
        Get
            Return mbol_MultipleProfilesToReturn
        End Get
        Set(ByVal value As Boolean)
            mbol_MultipleProfilesToReturn = value
        End Set
    End Property

    ''' <summary>
    ''' Queues an ID and sets _searchOnLoad, so the Load handler searches by the queued IDs instead
    ''' of running Search(0, Nothing). Only IDs added before the form loads affect the initial
    ''' search.
    ''' </summary>
    Public Sub AddDefaultProfileID(iProfileID As Integer)
        mary_DefaultProfileIDs.Add(iProfileID)
        _searchOnLoad = True
    End Sub

    Public Property IsLookUpForm() As Boolean
        Get
            Return mbol_IsLookUpForm
        End Get
        Set(ByVal value As Boolean)
            mbol_IsLookUpForm = value
        End Set
    End Property
    Public Property CallingFormsName() As String
        Get
            Return mstr_CallingFormsName
        End Get
        Set(ByVal value As String)
            mstr_CallingFormsName = value
        End Set
    End Property
    Public Property CallingFormsControlToPopulate() As String
        Get
            Return mstr_CallingFormsControlToPopulate
        End Get
        Set(ByVal value As String)
            mstr_CallingFormsControlToPopulate = value
        End Set
    End Property
    ''' <summary>
    ''' The getter changes the list: when it is empty, it adds a 0, so callers always get at least
    ''' one element. For example, an empty list comes back as {0}, and that 0 stays in the list.
    ''' </summary>
    Public Property ReturnProfileIDs() As ArrayList
        Get
            If mary_ReturnProfileIDs.Count = 0 Then
                mary_ReturnProfileIDs.Add(0)
            End If
            Return mary_ReturnProfileIDs
        End Get
        Set(ByVal value As ArrayList)
            mary_ReturnProfileIDs = value
        End Set
    End Property

    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With OwnerDrawFixed, the combo's items are painted by its DrawItem event rather than by
        ' the control. This is set before GetSetUp fills the list.
        ddAffCodes.DrawMode = DrawMode.OwnerDrawFixed

        Try

            GetSetUp()

            ' Set only after setup finishes. The Catch also sets it, so the flag ends up true even
            ' when setup throws.
            _loadComplete = True

            ' There are three outcomes. Queued IDs give Search(Nothing, ids). The flag set with an
            ' empty list gives Search(Nothing, Nothing). Otherwise the form runs Search(0,
            ' Nothing). The flag is cleared first, so it is used once.
            If _searchOnLoad Then
                _searchOnLoad = False
                If Not mary_DefaultProfileIDs Is Nothing _
                AndAlso mary_DefaultProfileIDs.Count > 0 Then
                    Search(Nothing, mary_DefaultProfileIDs)
                Else
                    Search(Nothing, Nothing)
                End If
            Else
                Search(0, Nothing)
            End If

        Catch ex As Exception
            ' The error is shown but not rethrown, so the form still opens with whatever setup
            ' completed.
            MessageBox.Show(ex.Message)
            _loadComplete = True
        End Try

    End Sub

    Private Sub GetSetUp()

        '**************************************************************************************
        'NOTE THIS CODE IS CALLED WHEN FORM LOADS THIS CODE DOES ALL THE INITIAL SET UP
        '**************************************************************************************

        Dim objClauseWiz As New IG_CapWiz
        ' CivicData mode renames the third-party data tab here and again later, where the grid
        ' column and label titles are also set.
        mbol_UseCivicData = CBool(objClauseWiz.UseCivicData)
        If mbol_UseCivicData = True Then tpCapWiz.Text = "Civic Data"

        SetupGridColumns()

        ' A non-empty CallingFormsName turns on lookup mode even when IsLookUpForm was left False.
        If mbol_IsLookUpForm = False Then
            If mstr_CallingFormsName <> "" Then
                mbol_IsLookUpForm = True
            End If
        End If

        '*****************************************************************************************
        'Get Form Setup Information
        '*****************************************************************************************
        Dim objSetUp As New FormSetUp
        objSetUp.ApplyDefaults(Me)

        Dim objWebUtilities As New IG_WebUtilities
        mstr_WebsiteRootFolder = objWebUtilities.GetWebsiteRootFolder()

        'S setup the grid
        GetColumnsToDisplayInDatagrid()

        SetupProfileRelationTypesAsync()

        GetDropDownItems()

        ' Setting SelectedIndex to 0 on an empty ComboBox throws, so these lines depend on
        ' GetDropDownItems having filled the lists.
        ddProfileFields.SelectedIndex = 0
        ddOperator.SelectedIndex = 0
        ddDefinedProfileSelect.SelectedIndex = 0
        ' The activity date range defaults to the last 30 days, from today minus 30 through today.
        dteMemberActivityStartDate.Value = Date.Today.AddDays(-30)
        dteMemberActivityEndDate.Value = Date.Today

        GetCommonDataViews()

        'S Profile Relations Tab
        If WC_AssociationInfoManager.IsApartmentAssociation Then
            SetupProfileRelationRolesAsync()
            GetProfileTypes()
        Else
            Me.TabControl1.TabPages.Remove(tpProfileType)
            lblIncludeProfileWithRelationRole.Visible = False
            ddIncludeProfileWithRelationRole.Visible = False
            lblRelatedToMemberRelationRole.Visible = False
            ddRelatedToMemberRelationRole.Visible = False
            ddIncludeProfileWithRelationRole.Enabled = False
            ddRelatedToMemberRelationRole.Enabled = False
        End If

        'S show the HBA tab if needed
        If WC_AssociationInfoManager.IsHba Then
            Dim objTab As New TabPage
            objTab.Text = "BELBETO"

            mobj_HbaProfileSelector.Dock = DockStyle.Fill
            objTab.Controls.Add(mobj_HbaProfileSelector)

            ' Count - 1 puts the BELBETO tab before the last tab. With 4 tabs it goes in at index 3
            ' and the old last tab moves to index 4. The VoterVoice tab is added after this, so it
            ' always ends up last.
            TabControl1.TabPages.Insert(TabControl1.TabPages.Count - 1, objTab)

        End If

        Dim objProdLic As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()

        ' The tab is removed only when CapWiz, CQ Roll Call and Civic Data are all off. Its click
        ' handlers are detached and its controls set to Nothing, so any later use must check for
        ' Nothing first, as the ddCapWizExpression tooltip does.
        If WC_ApplicationManager.ApplicationInstance.CapWiz = False _
        AndAlso objProdLic.HasCQRollCall = False _
        AndAlso mbol_UseCivicData = False Then
            RemoveHandler cmdCapWizRemove.Click, AddressOf Me.cmdCapWizRemove_Click
            RemoveHandler cmdCapWizAdd.Click, AddressOf Me.cmdCapWizAdd_Click
            TabControl1.TabPages.Remove(tpCapWiz)
            cmdCapWizAdd = Nothing
            cmdCapWizRemove = Nothing
            ddCapWizFields = Nothing
            ddCapWizExpression = Nothing
            ddCapWizValues = Nothing
            dgCapWizCriteria = Nothing
            tpCapWiz = Nothing
        End If

        ' Both relabel blocks can reach tpCapWiz only when it was kept, because either condition
        ' being true prevents the removal above. If both are true, the Civic Data labels win
        ' because they are set second.
        If objProdLic.HasCQRollCall Then
            Me.tpCapWiz.Text = "CQ Roll Call"
            Me.Column9.Title = "CQ Roll Call Field"
            Me.Label30.Text = "CQ Roll Call Field:"
        End If

        If mbol_UseCivicData Then
            Me.tpCapWiz.Text = "Civic Data"
            Column9.Title = "Civic Data Field"
            Label30.Text = "Civic Data Field:"
        End If

        ' The VoterVoice tab is added only when settings come back with a non-blank AssociationId
        ' and ApiKey. Any failure is shown in a message box and setup continues without the tab.
        If objProdLic.HasVoterVoice() Then

            Try

                Dim api As New WebAPIClient
                Dim voterVoiceSettings = api.VoterVoice.GetVoterVoiceSettings()

                If voterVoiceSettings IsNot Nothing _
                AndAlso Not String.IsNullOrWhiteSpace(voterVoiceSettings.AssociationId) _
                AndAlso Not String.IsNullOrWhiteSpace(voterVoiceSettings.ApiKey) Then
                    Dim voterVoiceTab = New TabPage("VoterVoice")
                    _voterVoiceForm = New ucProfileSelectorVoterVoiceTab
                    voterVoiceTab.Controls.Add(_voterVoiceForm)
                    Me.TabControl1.TabPages.Add(voterVoiceTab)
                    _voterVoiceForm.Dock = DockStyle.Fill
                End If

            Catch ex As Exception
                MessageBox.Show(String.Format("Error loading voter voice tab: {0}", ex.Message), "VoterVoice", MessageBoxButtons.OK, MessageBoxIcon.None)
            End Try
        End If

        ' The saved operator is compared trimmed and case-insensitively against each item, and
        ' iCounter tracks the matching index. If nothing matches, the index stays at 0 from
        ' earlier. The loop variable is a String, so the items are expected to be strings.
        If WC_ApplicationManager.ApplicationInstance.Profile_Search_Operator.Trim <> "" Then
            Dim sString As String
            Dim iCounter As Integer = 0
            For Each sString In Me.ddOperator.Items
                If sString.Trim.ToLower = WC_ApplicationManager.ApplicationInstance.Profile_Search_Operator.Trim.ToLower Then
                    Me.ddOperator.SelectedIndex = iCounter
                    Exit For
                End If
                iCounter += 1
            Next
        End If

        ActivateVersionSpecificFeatures()

        ' Queued default IDs are turned into SQL and loaded into the grid during setup, before the
        ' Load handler runs its own Search with the same IDs.
        If mary_DefaultProfileIDs.Count > 0 Then

            Dim sqlText = Me.GetProfileSQLText(mary_DefaultProfileIDs, Nothing)

            GetProfiles(sqlText)
        End If

        txtSearch.Focus()
        ToolTip1.SetToolTip(Me.ddOperator, "Select An Operator")
        ToolTip1.SetToolTip(Me.txtSearch, "Enter Search Text Here.")
        ToolTip1.SetToolTip(Me.ddProfileFields, "Choose What Field You Want To Search.  You Can Add Additional Search Critera By Using The Tabs Above..")
        ToolTip1.SetToolTip(Me.chkAffCodeExcludeOr, "Must not be in 1 of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkAffCodExcludeAnd, "Must not be in ALL of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkAffCodeIncludeOr, "Must be in 1 of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkAffCodeIncludeAnd, "Must be in ALL selected Affiliations")
        ToolTip1.SetToolTip(Me.chkMemberActivityExcludeOr, "Must not be in 1 of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkMemberActivityExcludeAnd, "Must not be in ALL of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkMemberActivityIncludeOr, "Must be in 1 of the selected Affiliations")
        ToolTip1.SetToolTip(Me.chkMemberActivityIncludeAnd, "Must be in ALL selected Affiliations")
        If Me.ddCapWizExpression IsNot Nothing Then ToolTip1.SetToolTip(Me.ddCapWizExpression, "Select An Operator")
        ToolTip1.SetToolTip(Me.dgProfiles, "Select the Profiles that you want to work with by clicking on the row headers.  Remember that you can hold the SHIFT or CTRL keys to select multiple Profiles.")
        ToolTip1.SetToolTip(Me.cmdClearAllSearchCriteria, "Clears all search criteria (CNTRL - C)")
        ToolTip1.SetToolTip(Me.cmdExcelExport, "This will Export The Results Below Into a Microsoft Excel Spreadsheet on your Computer (You Must have Excel Installed To Use This Feature)")

        'S Set access rights
        Dim objSecurity As New IG_UserSecurity
        ' Each menu item stays visible only when the role's access type for its element is exactly
        ' 2. Any other returned value hides it.
        Dim iProfileDetailRights As Integer = objSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Details Tab")
        If iProfileDetailRights <> 2 Then
            Me.MenuItem23.Visible = False
        End If
        Dim iProfileGeneralRights As Integer = objSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    General Tab")
        If iProfileGeneralRights <> 2 Then
            Me.MenuItem25.Visible = False
        End If
        Dim iProfileMemberActivityRights As Integer = objSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Member Activity Tab")
        If iProfileMemberActivityRights <> 2 Then
            Me.MenuItem24.Visible = False
        End If

        ' Index 2 selects the third entry, so the list must already hold at least three items.
        Me.ddEventProfileType.SelectedIndex = 2

    End Sub

End Class
