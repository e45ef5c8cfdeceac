Imports Belbenix.Controls
Imports Belbenix.toolWC_CRM
Imports Belbenix.mod_Enums
Imports Belbenix.Controls.mod_GridFunctions
Imports WelviNo
Imports TeltaTia

Partial Public Class frmProfilesMainCertificationActivity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid row pairing a certification type with the member's profile certification for it, which
    ''' is Nothing when the member does not hold that type. The read-only properties flatten both
    ''' objects into columns the grid can bind to.
    ''' </summary>
    Public Class CertificationTypeDataRow
        Inherits TeltaTia.WC_DataStructureBase

        'only have a property changed event on the properties that can be changed
        '  individually - the add/edit and delete buttons, the certification and 
        '  cert type properties pretty much get an update all

        Private mstr_AddEdit As String = "add"
        ''' <summary>
        ''' The constructor always assigns ProfileCertification, so this default is replaced
        ''' straight away by "add" or "edit".
        ''' </summary>
        Public Property AddEditButtonText() As String
            Get
                Return mstr_AddEdit
            End Get
            Set(ByVal value As String)
                mstr_AddEdit = value
                'this is probably not necessary
                OnPropertyChanged("AddEditButtonText")
            End Set
        End Property

        ''' <summary>
        ''' Also replaced during construction: it becomes "" when there is no profile certification.
        ''' </summary>
        Private mstr_DeleteButtonText As String = "delete"
        Public Property DeleteButtonText() As String
            Get
                Return mstr_DeleteButtonText
            End Get
            Set(ByVal value As String)
                mstr_DeleteButtonText = value
                'this is probably not necessary
                OnPropertyChanged("DeleteButtonText")
            End Set
        End Property

        Private mobj_ProfileCertification As WC_ProfileCertificationType
        Public Property ProfileCertification() As WC_ProfileCertificationType
            Get
                Return mobj_ProfileCertification
            End Get
            Set(ByVal value As WC_ProfileCertificationType)
                mobj_ProfileCertification = value
                ' With no profile certification there is nothing to delete, so the delete text is
                ' blanked. The delete click handler also skips rows whose ProfileCertification is
                ' Nothing.
                If Me.mobj_ProfileCertification Is Nothing Then
                    Me.AddEditButtonText = "add"
                    Me.DeleteButtonText = ""
                Else
                    Me.AddEditButtonText = "edit"
                    Me.DeleteButtonText = "delete"
                End If

                ' Every property that reads from this object must be raised here, or bound cells
                ' keep showing values from the previous object.
                OnPropertyChanged("ProfileCertification")
                'what is in this object are the properties we care about
                OnPropertyChanged("ProfileCertificationCertificationNumber")
                OnPropertyChanged("ProfileCertificationCertificationDate")
                OnPropertyChanged("ProfileCertificationReinstatedDate")
                OnPropertyChanged("ProfileCertificationExpirationDate")
                OnPropertyChanged("ProfileCertificationExpired")
            End Set
        End Property

        Private mobj_CertificationType As WC_CertificationType
        Public Property CertificationType() As WC_CertificationType
            Get
                Return mobj_CertificationType
            End Get
            Set(ByVal value As WC_CertificationType)
                mobj_CertificationType = value
                ' CertificationTypeName reads from this object, so it is raised too.
                OnPropertyChanged("CertificationType")
                'what is in this object are the properties we care about
                OnPropertyChanged("CertificationTypeName")
            End Set
        End Property

        ''' <summary>
        ''' Returns Nothing when no type is set, which leaves the cell empty.
        ''' </summary>
        Public ReadOnly Property CertificationTypeName() As String
            Get
                If Me.mobj_CertificationType IsNot Nothing Then
                    Return Me.mobj_CertificationType.Name
                End If
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property ProfileCertificationCertificationNumber() As String
            Get
                If Me.mobj_ProfileCertification IsNot Nothing Then
                    Return Me.mobj_ProfileCertification.CertificationNumber
                End If

                Return Nothing
            End Get
        End Property

        Public ReadOnly Property ProfileCertificationCertificationDate() As Date?
            Get
                If Me.mobj_ProfileCertification IsNot Nothing Then
                    Return Me.mobj_ProfileCertification.CertificationDate
                End If
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property ProfileCertificationReinstatedDate() As Date?
            Get
                If Me.mobj_ProfileCertification IsNot Nothing Then
                    Return Me.mobj_ProfileCertification.ReinstatedDate
                End If
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Nothing unless the profile certification has a CertificationType attached. That is why
        ''' the edit click fills in a missing type from the row.
        ''' </summary>
        Public ReadOnly Property ProfileCertificationExpirationDate() As Date?
            Get
                'calculate this value in the DataStructure
                If Me.mobj_ProfileCertification IsNot Nothing AndAlso Me.mobj_ProfileCertification.CertificationType IsNot Nothing Then
                    Return Me.mobj_ProfileCertification.ExpirationDate
                End If
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property ProfileCertificationExpired() As Boolean
            Get
                If Me.ProfileCertificationExpirationDate IsNot Nothing Then
                    ' Expired only when the expiration date is strictly before today's date. A
                    ' certification expiring today still counts as current.
                    Return Me.ProfileCertificationExpirationDate < DateTime.Now.Date
                End If
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Both setters raise PropertyChanged, so a row is fully populated and notified once
        ''' construction finishes.
        ''' </summary>
        Public Sub New(certType As WC_CertificationType, profileCertType As WC_ProfileCertificationType)
            Me.CertificationType = certType
            Me.ProfileCertification = profileCertType
        End Sub

    End Class


    ''' <summary>
    ''' Returns True once the server delete returns, even if the local list update that follows
    ''' throws. A failure before that point shows an error and returns False.
    ''' </summary>
    Public Function DeleteProfileCertification(ProfileCertification As WC_ProfileCertificationType) As Boolean
        Dim bolDeleted As Boolean
        Try
            Dim ProfileCertificationDelete As New SyvaLio.WebAPIClient
            ProfileCertificationDelete.ProfileCertificationTypes.Delete(ProfileCertification.ProfileCertificationTypeID)
            bolDeleted = True

            'remove from both the profile certification list
            Me.mlst_ProfileCertifications.Remove(ProfileCertification)

            'and reset the bindings
            Dim objPCTdr = Me.mlst_CertificationTypeDataRows.FirstOrDefault(Function(data)
                                                                                ' Rows are matched by ProfileCertificationTypeID
                                                                                ' rather than by reference, and rows without a
                                                                                ' profile certification are skipped. The matching
                                                                                ' row is removed from the list, not just cleared.
                                                                                If data.ProfileCertification IsNot Nothing AndAlso
                                                                             data.ProfileCertification.ProfileCertificationTypeID = ProfileCertification.ProfileCertificationTypeID Then
                                                                                    Return True
                                                                                End If
                                                                                Return False
                                                                            End Function)
            If objPCTdr IsNot Nothing Then
                mlst_CertificationTypeDataRows.Remove(objPCTdr)
            End If
            ' This raises ListChanged, which re-runs
            ' HandleCertificationsAndCertificationTypesChange to update panel and label
            ' visibility.
            Me.bsCertificationTypeDataRows.ResetBindings(False)

        Catch ex As Exception
            MessageBox.Show("Error Deleting:" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return bolDeleted

    End Function

    ''' <summary>
    ''' Nothing, or a row with no type or no requirements, leaves the requirements list empty.
    ''' </summary>
    Private Sub SelectCertificationTypeDataRow(CertificationTypeData As CertificationTypeDataRow)
        'when a certification type is selected in the ui, fill the CertificationRequirements list and collection for the bindingsource
        'start by clearing the current list of requirements
        Me.mlst_CertificationRequirements.Clear()

        'populate the list with the requirements for the selected certification type
        If CertificationTypeData IsNot Nothing AndAlso
            CertificationTypeData.CertificationType IsNot Nothing AndAlso
            CertificationTypeData.CertificationType.CertificationRequirements IsNot Nothing Then

            Me.mlst_CertificationRequirements.AddRange(CertificationTypeData.CertificationType.CertificationRequirements)
        End If

        'loop through the activities and set those columns on the grid
        UpdateActivityCountOnRequirements()

        'adjust the size of the grid columns to fit the screen with either the new data or 
        '   any new requirements requiring additional columns on the grid when the activity counts are updated
        AutoAdjustDataGridViewColumns(Me.dgCertificationRequirements)

        SortCertificationRequirements(Nothing)

        'reset the bindings so the grid updates
        Me.bsCertificationRequirements.ResetBindings(False)

    End Sub

    Private Sub OpenAddCEUCertificationActivityScreen()
        Dim CEUCertificationActivity As New TeltaTia.WC_CertificationActivity
        CEUCertificationActivity.ActivityType = eCertificationActivityType.Activity
        OpenEditCEUCertificationActivityScreen(CEUCertificationActivity)
    End Sub

    Private Sub OpenEditCEUCertificationActivityScreen(ByVal CEUCertificationActivity As TeltaTia.WC_CertificationActivity)
        ' Add or edit is decided only by the id being above zero. An object with id zero or below
        ' is posted as new.
        Dim bolEdit As Boolean = (CEUCertificationActivity.CertificationActivityID > 0)

        Dim ceuCertificationActivityEdit As New frmProfileCEUCertificationActivity

        'populate the form with all the same lists
        ceuCertificationActivityEdit.CECreditTypes = mlst_CECreditTypes
        ceuCertificationActivityEdit.CertificationActivitySources = mlst_CertificationActivitySources
        ceuCertificationActivityEdit.IsEdit = bolEdit

        'set the ProfilecertificationActivity item to be edited
        ceuCertificationActivityEdit.SetCEUCertificationActivityItemToEdit(CEUCertificationActivity)
        ' The dialog reopens after a failed save and keeps its contents, so the user can retry.
        ' Cancel or any result other than OK leaves the loop with nothing saved.
        While ceuCertificationActivityEdit.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK
            'nothing in the submittal form sets the profile id, so we know its a problem if it is not set
            ceuCertificationActivityEdit.CEUCertificationActivity.ProfileId = Me.ProfileId
            Dim bolAdded As Boolean = SaveCEUCertificationActivity(ceuCertificationActivityEdit.CEUCertificationActivity)
            If bolAdded Then
                ' On an add, the dialog's object is what goes into the list, and the local object
                ' only receives the new id.
                If bolEdit = False Then
                    'loaded with new object values set the id and add it to the list
                    CEUCertificationActivity.CertificationActivityID = ceuCertificationActivityEdit.CEUCertificationActivity.CertificationActivityID
                    Me.mlst_CEUCertificationActivities.Add(ceuCertificationActivityEdit.CEUCertificationActivity)
                Else
                    'update the bound collection to reflect the changes
                    CEUCertificationActivity.CECreditTypeID = ceuCertificationActivityEdit.CEUCertificationActivity.CECreditTypeID
                    CEUCertificationActivity.CertificationActivitySourceID = ceuCertificationActivityEdit.CEUCertificationActivity.CertificationActivitySourceID
                    CEUCertificationActivity.ActivityDate = ceuCertificationActivityEdit.CEUCertificationActivity.ActivityDate
                    CEUCertificationActivity.CEUs = ceuCertificationActivityEdit.CEUCertificationActivity.CEUs
                End If
                'FIRST set the credit type and certificaiton activity on the bound collection
                CEUCertificationActivity.CE_CreditType = (From creditType In Me.mlst_CECreditTypes
                                                            Where creditType.CECreditTypeID = CEUCertificationActivity.CECreditTypeID).FirstOrDefault
                CEUCertificationActivity.CertificationActivitySource = (From csource In Me.mlst_CertificationActivitySources
                                                                        Where csource.CertificationActivitySourceID = CEUCertificationActivity.CertificationActivitySourceID).FirstOrDefault

                'sort it
                SortCEUCertificationActivities(Nothing)

                'finally rebind the collection
                bsCEUCertificationActivities.ResetBindings(False)

                'NOW update the activity counts on the requirements
                UpdateActivityCountOnRequirements()

                'AND if it was the first one ever added we need to set up all the dynamic column types so autosizing the columns will work
                If bolEdit = False AndAlso
                   Me.mlst_CEUCertificationActivities.Count = 1 Then
                    AutoAdjustDataGridViewColumns(Me.dgCEUCertificationActivities)
                End If

                Exit While
            End If
        End While
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        ceuCertificationActivityEdit.Dispose()

    End Sub

    Public Function SaveCEUCertificationActivity(ByVal CEUCertificationActivity As TeltaTia.WC_CertificationActivity) As Boolean
        ' The result stays False unless the web call returns without an exception. Callers rely on
        ' that to decide whether to keep the dialog open.
        SaveCEUCertificationActivity = False
        Try
            Dim objCertificationActivitiesClient As New SyvaLio.WebAPIClient

            'there is some disconnect between the object we manage on the form and the
            '   data we send to the DB because we are not explicitly setting the
            '   profileId value on the client - so set it here before submitting to the db
            CEUCertificationActivity.ProfileId = Me.ProfileId

            ' Ids above zero are updated with Put. Anything else is posted, and the id returned by
            ' Post is written back onto the object.
            If CEUCertificationActivity.CertificationActivityID > 0 Then
                objCertificationActivitiesClient.CertificationActivities.Put(CEUCertificationActivity.CertificationActivityID, CEUCertificationActivity)
            Else
                'if this is a new profile certification then assign the newly assigned id to the object on the form
                CEUCertificationActivity.CertificationActivityID = objCertificationActivitiesClient.CertificationActivities.Post(CEUCertificationActivity)
            End If

            ' Reached only after the server call succeeds. On failure the id is left as it was.
            SaveCEUCertificationActivity = True

        Catch ex As Exception
            MessageBox.Show("Error saving changes:" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' No explicit False is returned. If the delete throws, the function returns the default of
    ''' False after showing the error.
    ''' </summary>
    Public Function DeleteCEUCertificationActivity(CEUCertificationActivity As TeltaTia.WC_CertificationActivity) As Boolean
        Try
            Dim ceuCertificationActivityDelete As New SyvaLio.WebAPIClient
            ceuCertificationActivityDelete.CertificationActivities.Delete(CEUCertificationActivity.CertificationActivityID)
            DeleteCEUCertificationActivity = True

            'remove from the collection and reset the databound collection so the grid shows the update
            Me.mlst_CEUCertificationActivities.Remove(CEUCertificationActivity)
            Me.bsCEUCertificationActivities.ResetBindings(False)

            'the activities have changed, so update the activity counts on the requirements
            Me.UpdateActivityCountOnRequirements()

        Catch ex As Exception
            MessageBox.Show("Error Deleting:" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    Public Sub HandleCertificationsAndCertificationTypesChange() _
    Handles bsCertificationTypeDataRows.ListChanged
        'when the number of rows in the profile certifications table changes we need to show certain things
        Me.pnlCertificationsMainSplitContainer.Panel2Collapsed = (Me.bsCertificationTypeDataRows.Count = 0)

        'when the number of rows in the profile certifications table changes we need to show certain things
        Me.dgProfileCertifications.Visible = Me.bsCertificationTypeDataRows.Count > 0
        Me.lblNoCertificationsForClient.Visible = Me.bsCertificationTypeDataRows.Count = 0
        'and we cant allow new certifications to be added if there are none to add
        Me.btnAddCertfication.Enabled = Me.AvailableCertificationTypes.Count > 0
        Me.lblNoMoreCertifications.Visible = (Me.btnAddCertfication.Enabled = False)
    End Sub

    ''' <summary>
    ''' Not wired with Handles here, so it must be called wherever the activities list changes.
    ''' </summary>
    Public Sub HandleCEUCertificationActivities_ListChange()
        'when the number of rows in the profile certifications table changes we need to show certain things
        Me.dgCEUCertificationActivities.Visible = Me.bsCEUCertificationActivities.Count > 0
        ' Parsed as Visible = (grid.Visible = False). The label is shown exactly when the grid is
        ' hidden.
        Me.lblNoCEUCertificationActivitiesForClient.Visible = Me.dgCEUCertificationActivities.Visible = False
        AutoAdjustDataGridViewColumns(Me.dgCEUCertificationActivities)
    End Sub
#Region "Form Control Event Handlers"
    Private Sub dgProfileCertifications_RowStateChanged(sender As Object, e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) _
    Handles dgProfileCertifications.RowStateChanged
        ' This fires on both selection and deselection. Either way, the first selected row, if
        ' any, drives the requirements list.
        If e.StateChanged = DataGridViewElementStates.Selected Then
            'the activites source is bound to the selected cert type - fill it here
            If Me.dgProfileCertifications.SelectedRows IsNot Nothing AndAlso Me.dgProfileCertifications.SelectedRows.Count > 0 Then
                'we just need the certificationType property on the selected datarow
                SelectCertificationTypeDataRow(Me.dgProfileCertifications.SelectedRows(0).DataBoundItem)
            End If
        End If
    End Sub
    Private Sub dgProfileCertifications_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dgProfileCertifications.CellContentClick
        ' Header clicks arrive with an index of -1 and are ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If Me.dgProfileCertifications.Columns(e.ColumnIndex).Equals(Me.dvgCertificationsEdit) Then
            Dim certTypeData As CertificationTypeDataRow = CType(Me.dgProfileCertifications.Rows(e.RowIndex).DataBoundItem, CertificationTypeDataRow)

            Dim ProfileCertification As WC_ProfileCertificationType = certTypeData.ProfileCertification
            If ProfileCertification IsNot Nothing Then
                ' The row's type is attached when it is missing, so the edit screen gets the type
                ' and ExpirationDate can be worked out.
                If ProfileCertification.CertificationType Is Nothing Then ProfileCertification.CertificationType = certTypeData.CertificationType
                OpenEditCertificationScreen(ProfileCertification)
            End If
        ElseIf Me.dgProfileCertifications.Columns(e.ColumnIndex).Equals(Me.dvgCertificationsDelete) Then
            Dim certTypeData As CertificationTypeDataRow = CType(Me.dgProfileCertifications.Rows(e.RowIndex).DataBoundItem, CertificationTypeDataRow)
            Dim ProfileCertification As WC_ProfileCertificationType = certTypeData.ProfileCertification
            If ProfileCertification IsNot Nothing Then
                ' Nothing is deleted unless the user answers OK.
                If DialogResult.OK = MessageBox.Show("Are you sure you want to delete the certification from this profile?",
                                                     "Delete",
                                                     MessageBoxButtons.OKCancel, MessageBoxIcon.Question) Then
                    DeleteProfileCertification(ProfileCertification)
                End If
            End If
        End If

    End Sub

    Private Sub dgCEUCertificationActivities_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dgCEUCertificationActivities.CellContentClick
        If e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If Me.dgCEUCertificationActivities.Columns(e.ColumnIndex).Equals(Me.dgvCEUEdit) Then
            Dim ceuEdit = CType(Me.dgCEUCertificationActivities.Rows(e.RowIndex).DataBoundItem, TeltaTia.WC_CertificationActivity)
            If ceuEdit IsNot Nothing Then
                'select the item in the dropdowns as they would have been 
                'set explicitly on the form before doing anyother sets or
                'adding to collections which would trigger saves -
                'probably related to case #3830 that we had to set the 
                'source and type explicitly for addditions, and is 
                'not needed here as during the edit routine these items
                'will be set properly by the bindings of the control

                If ceuEdit.CertificationActivitySource Is Nothing AndAlso
                   ceuEdit.CertificationActivitySourceID > 0 Then

                    ceuEdit.CertificationActivitySource =
                        (From source In mlst_CertificationActivitySources
                         Where source.CertificationActivitySourceID = ceuEdit.CertificationActivitySourceID).FirstOrDefault
                End If

                If ceuEdit.CE_CreditType Is Nothing AndAlso
                   ceuEdit.CECreditTypeID > 0 Then

                    ceuEdit.CE_CreditType =
                        (From type In mlst_CECreditTypes
                         Where type.CECreditTypeID = ceuEdit.CECreditTypeID).FirstOrDefault
                End If

                OpenEditCEUCertificationActivityScreen(ceuEdit)

            End If
        ElseIf Me.dgCEUCertificationActivities.Columns(e.ColumnIndex).Equals(Me.dvgCEUDelete) Then
            ' Deletion only goes ahead after OK is confirmed. DeleteCEUCertificationActivity shows
            ' its own error on failure.
            Dim CEUCertificationActivity As TeltaTia.WC_CertificationActivity = CType(Me.dgCEUCertificationActivities.Rows(e.RowIndex).DataBoundItem, TeltaTia.WC_CertificationActivity)
            If CEUCertificationActivity IsNot Nothing Then
                If DialogResult.OK = MessageBox.Show("Are you sure you want to delete the earned CEU from this profile?",
                                                     "Delete",
                                                     MessageBoxButtons.OKCancel, MessageBoxIcon.Question) Then
                    DeleteCEUCertificationActivity(CEUCertificationActivity)
                End If
            End If
        End If

    End Sub

    Private Sub dgCertificationActivityHistory_CellContentClicks(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles dgProfileCertifications.ColumnHeaderMouseClick

        ' Sorting uses the column's DataPropertyName, not its header text.
        Dim sortColumn As DataGridViewColumn = Me.dgProfileCertifications.Columns(e.ColumnIndex)
        SortProfileCertifications(sortColumn.DataPropertyName)

        ' The reset raises ListChanged, so visibility is re-checked after each sort.
        Me.bsCertificationTypeDataRows.ResetBindings(False)

    End Sub

    Private Sub dgCertificationRequirements_CellContentClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles dgCertificationRequirements.ColumnHeaderMouseClick
        Dim sortColumn As DataGridViewColumn = Me.dgCertificationRequirements.Columns(e.ColumnIndex)

        SortCertificationRequirements(sortColumn.DataPropertyName)

        Me.bsCertificationRequirements.ResetBindings(False)

    End Sub
    Private Sub dgCEUCertificationActivities_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles dgCEUCertificationActivities.ColumnHeaderMouseClick
        Dim sortColumn As DataGridViewColumn = Me.dgCEUCertificationActivities.Columns(e.ColumnIndex)
        SortCEUCertificationActivities(sortColumn.DataPropertyName)

        Me.bsCEUCertificationActivities.ResetBindings(False)

    End Sub
    Private Sub btnAddCertfication_Click(sender As Object, e As EventArgs) _
        Handles btnAddCertfication.Click
        OpenAddCertificationScreen()
    End Sub
    Private Sub btnAddCEUCertificationActivity_Click(sender As Object, e As EventArgs) _
        Handles btnAddCEUCertificationActivity.Click
        OpenAddCEUCertificationActivityScreen()
    End Sub

    Private Sub lnkNoCertificationTypes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkNoCertificationTypes.LinkClicked
        WC_WindowsFormApplication.GetWPFCommandObject().Certification_CertificationTypes()
    End Sub

    Private Sub lnkNoCECreditTypes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkNoCECreditTypes.LinkClicked
        WC_WindowsFormApplication.GetWPFCommandObject().CE_Credit_EditCreditTypes()
    End Sub


    Private Sub tabsCertification_SelectedIndexChanged() _
    Handles tabsCertification.SelectedIndexChanged
        ' Columns are re-fitted each time a tab page is shown, using that page's grids.
        If Me.tabsCertification.SelectedTab.Equals(Me.pgCertifications) Then
            AutoAdjustDataGridViewColumns(Me.dgProfileCertifications)
            AutoAdjustDataGridViewColumns(Me.dgCertificationRequirements)

        ElseIf Me.tabsCertification.SelectedTab.Equals(Me.pgCEUs) Then
            AutoAdjustDataGridViewColumns(Me.dgCEUCertificationActivities)
        End If
    End Sub

    Private Sub lnkCEUTryAgain_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkCEUTryAgain.LinkClicked
        ' Both try-again links reload the whole screen, not just the section that failed.
        Reload()
    End Sub

    Private Sub lnkCertificationsTryAgain_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkCertificationsTryAgain.LinkClicked
        Reload()
    End Sub

#End Region

End Class
