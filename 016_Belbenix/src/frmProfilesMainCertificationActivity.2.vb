' Sorts the form's certification-requirement and CEU-activity lists in place, and runs the
' add/edit flow for a profile certification through a modal edit dialog that saves through a web
' API client. Both sort routines follow one toggle rule. Asking again for the stored column while
' it is ascending flips it to descending. A blank argument re-sorts by the stored column in
' ascending order. OpenAddCertificationScreen passes a new certification to
' OpenEditCertificationScreen, which shows the dialog again until SaveProfileCertification
' succeeds or the user leaves it some other way, then updates the in-memory lists and rebinds the
' grid.
Imports System.ComponentModel
Imports Belbenix.Controls
Imports BelreNo
Imports TeltaTia
Imports SyvaLio

Partial Public Class frmProfilesMainCertificationActivity
    Inherits System.Windows.Forms.Form

#Region "Presentation Logic"

#Region "Methods"

    ''' <summary>
    ''' The order is descending only when PropertyName is non-blank, equals the stored column, and
    ''' the stored direction is ascending. Otherwise it is ascending. Example: three calls with
    ''' "NumberOfUnitsRequired" after sorting by another column give ascending, then descending,
    ''' then ascending again.
    ''' </summary>
    Private Sub SortCertificationRequirements(Optional ByVal PropertyName As String = Nothing)
        Dim blnIsAscendingSort As ListSortDirection = ListSortDirection.Ascending
        If Not String.IsNullOrWhiteSpace(PropertyName) AndAlso PropertyName = mstr_dgCertificationRequirementSortPropertyName AndAlso mint_dgCertificationRequirementSortDirection = ListSortDirection.Ascending Then
            blnIsAscendingSort = ListSortDirection.Descending
        End If

        Dim strPropertyName As String = ""
        If String.IsNullOrWhiteSpace(PropertyName) Then
            strPropertyName = mstr_dgCertificationRequirementSortPropertyName
        Else
            strPropertyName = PropertyName
        End If

        ' The OrderBy calls below only build a deferred query over the list. Nothing is read until
        ' ToList runs further down.
        Dim q = mlst_CertificationRequirements.AsEnumerable
        Select Case strPropertyName
            Case "CECreditTypeID"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    ' A requirement with no credit type sorts as an empty string, so it comes
                    ' first when ascending and last when descending.
                    q = q.OrderBy(Function(cr) If(cr.CE_CreditType IsNot Nothing, cr.CE_CreditType.CECreditType, ""))
                Else
                    q = q.OrderByDescending(Function(cr) If(cr.CE_CreditType IsNot Nothing, cr.CE_CreditType.CECreditType, ""))
                End If
            Case "NumberOfUnitsRequired"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(cr) cr.NumberOfUnitsRequired)
                Else
                    q = q.OrderByDescending(Function(cr) cr.NumberOfUnitsRequired)
                End If
            Case "NumberOfUnitsEarned"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(cr) cr.NumberOfUnitsEarned)
                Else
                    q = q.OrderByDescending(Function(cr) cr.NumberOfUnitsEarned)
                End If
            Case "NumberOfUnitsRemaining"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(cr) cr.NumberOfUnitsRemaining)
                Else
                    q = q.OrderByDescending(Function(cr) cr.NumberOfUnitsRemaining)
                End If
            Case "NumberOfUnitsEarnedWhenCertificationExpires"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(cr) cr.NumberOfUnitsEarnedWhenCertificationExpires)
                Else
                    q = q.OrderByDescending(Function(cr) cr.NumberOfUnitsEarnedWhenCertificationExpires)
                End If
            Case "NumberOfUnitsRemainingWhenCertificationExpires"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(cr) cr.NumberOfUnitsRemainingWhenCertificationExpires)
                Else
                    q = q.OrderByDescending(Function(cr) cr.NumberOfUnitsRemainingWhenCertificationExpires)
                End If
            ' An unrecognised name leaves the list, the stored column and the stored direction
            ' unchanged. This includes a blank stored name when no sort has happened yet.
            Case Else
                Exit Sub
        End Select

        ' The sort state is stored only after a recognised column, so the next call with the same
        ' name can toggle against it.
        mint_dgCertificationRequirementSortDirection = blnIsAscendingSort
        mstr_dgCertificationRequirementSortPropertyName = strPropertyName
        ' The query has to be materialised before Clear. It enumerates the same list that is
        ' emptied and refilled next, so a deferred query would otherwise read a cleared list.
        Dim lstCertificationRequirements = q.ToList
        mlst_CertificationRequirements.Clear()
        mlst_CertificationRequirements.AddRange(lstCertificationRequirements)
    End Sub

    ''' <summary>
    ''' This uses the same toggle-and-reapply rule as SortCertificationRequirements. It keeps its
    ''' own stored column and direction and accepts its own set of column names.
    ''' </summary>
    Private Sub SortCEUCertificationActivities(Optional ByVal PropertyName As String = Nothing)
        Dim blnIsAscendingSort As ListSortDirection = ListSortDirection.Ascending
        If Not String.IsNullOrWhiteSpace(PropertyName) AndAlso PropertyName = mstr_dgCEUCertificationActivitiesSortPropertyName AndAlso mint_dgCEUCertificationActivitiesSortDirection = ListSortDirection.Ascending Then
            blnIsAscendingSort = ListSortDirection.Descending
        End If

        Dim strPropertyName As String = ""
        If String.IsNullOrWhiteSpace(PropertyName) Then
            strPropertyName = mstr_dgCEUCertificationActivitiesSortPropertyName
        Else
            strPropertyName = PropertyName
        End If

        Dim q = mlst_CEUCertificationActivities.AsEnumerable
        Select Case strPropertyName
            Case "CECreditTypeID"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(ca) If(ca.CE_CreditType IsNot Nothing, ca.CE_CreditType.CECreditType, ""))
                Else
                    q = q.OrderByDescending(Function(ca) If(ca.CE_CreditType IsNot Nothing, ca.CE_CreditType.CECreditType, ""))
                End If
            Case "CertificationActivitySourceID"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    ' An activity without a source sorts as an empty name, ahead of named sources
                    ' when ascending.
                    q = q.OrderBy(Function(ca) If(ca.CertificationActivitySource IsNot Nothing, ca.CertificationActivitySource.Name, ""))
                Else
                    q = q.OrderByDescending(Function(ca) If(ca.CertificationActivitySource IsNot Nothing, ca.CertificationActivitySource.Name, ""))
                End If
            Case "CEUs"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(ca) ca.CEUs)
                Else
                    q = q.OrderByDescending(Function(ca) ca.CEUs)
                End If
            Case "ActivityDate"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(ca) ca.ActivityDate)
                Else
                    q = q.OrderByDescending(Function(ca) ca.ActivityDate)
                End If
            Case "ExpirationDate"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(ca) ca.ExpirationDate)
                Else
                    q = q.OrderByDescending(Function(ca) ca.ExpirationDate)
                End If
            Case "Expired"
                If blnIsAscendingSort = ListSortDirection.Ascending Then
                    q = q.OrderBy(Function(ca) ca.Expired)
                Else
                    q = q.OrderByDescending(Function(ca) ca.Expired)
                End If
            Case Else
                ' An unknown or blank-with-no-history column exits before any state or list
                ' change.
                Exit Sub
        End Select

        mint_dgCEUCertificationActivitiesSortDirection = blnIsAscendingSort
        mstr_dgCEUCertificationActivitiesSortPropertyName = strPropertyName
        ' The result is materialised before clearing for the same reason as in the requirements
        ' sort: the query reads from the list being refilled.
        Dim lstCEUCertificationActivities = q.ToList
        mlst_CEUCertificationActivities.Clear()
        mlst_CEUCertificationActivities.AddRange(lstCEUCertificationActivities)
    End Sub

#End Region

    ''' <summary>
    ''' The new object goes through the same edit path. It counts as an add because its
    ''' ProfileCertificationTypeID is not above zero.
    ''' </summary>
    Private Sub OpenAddCertificationScreen()
        Dim poProfileCertification As New WC_ProfileCertificationType
        OpenEditCertificationScreen(poProfileCertification)
    End Sub

    Public Sub OpenEditCertificationScreen(ByVal ProfileCertification As WC_ProfileCertificationType)
        Dim lstAvailableCertificationTypes As List(Of WC_CertificationType) = AvailableCertificationTypes
        ' A positive ID means the certification already exists, so the dialog opens in edit mode.
        Dim IsEdit As Boolean = ProfileCertification.ProfileCertificationTypeID > 0

        ' Only adds are blocked when no certification types are left. Editing an existing
        ' certification goes ahead even with an empty list.
        If Not IsEdit AndAlso lstAvailableCertificationTypes.Count = 0 Then
            MessageBox.Show("Cannot add Certification to profile. Profile has a certification for all available certification types.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim pofrmProfileCertificationEdit As New frmProfileCertificationEdit
        pofrmProfileCertificationEdit.AvailableCertificationTypes = lstAvailableCertificationTypes
        pofrmProfileCertificationEdit.IsEdit = IsEdit
        pofrmProfileCertificationEdit.SetCertificationItemToEdit(ProfileCertification)

        ' A failed save leaves the loop running, so the dialog reopens with the user's input.
        ' SaveProfileCertification has already shown the error. Any result other than OK ends the
        ' loop without saving.
        While pofrmProfileCertificationEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK
            pofrmProfileCertificationEdit.ProfileCertificationType.ProfileId = ProfileId

            Dim blnOptionSave As Boolean = SaveProfileCertification(pofrmProfileCertificationEdit.ProfileCertificationType)

            If blnOptionSave Then
                If Not IsEdit Then
                    ' The ID assigned by the Post is copied onto the caller's object, so a later
                    ' call with it counts as an edit.
                    ProfileCertification.ProfileCertificationTypeID = pofrmProfileCertificationEdit.ProfileCertificationType.ProfileCertificationTypeID
                    mlst_ProfileCertifications.Add(pofrmProfileCertificationEdit.ProfileCertificationType)

                    Dim oCertificationType = mlst_CertificationTypes.FirstOrDefault(Function(ct) ct.CertificationTypeID = pofrmProfileCertificationEdit.ProfileCertificationType.CertificationTypeID)

                    mlst_CertificationTypeDataRows.Add(New CertificationTypeDataRow(oCertificationType, pofrmProfileCertificationEdit.ProfileCertificationType))

                    SortProfileCertifications()
                    bsCertificationTypeDataRows.ResetBindings(False)

                    ' A count of one means the grid was empty before this add, so the columns are
                    ' sized once for the first row.
                    If mlst_ProfileCertifications.Count = 1 Then
                        AutoAdjustDataGridViewColumns(dgProfileCertifications)
                    End If
                Else
                    ' On edit, only these three fields are copied back onto the object the caller
                    ' passed in.
                    ProfileCertification.CertificationDate = pofrmProfileCertificationEdit.ProfileCertificationType.CertificationDate
                    ProfileCertification.ReinstatedDate = pofrmProfileCertificationEdit.ProfileCertificationType.ReinstatedDate
                    ProfileCertification.CertificationNumber = pofrmProfileCertificationEdit.ProfileCertificationType.CertificationNumber

                    SortProfileCertifications()
                    bsCertificationTypeDataRows.ResetBindings(False)
                End If

                ' Leaves the loop after one successful save, so the dialog is not shown again.
                Exit While
            End If
        End While

        ' ShowDialog does not dispose a WinForms form when it closes, so it is released here after
        ' the loop.
        pofrmProfileCertificationEdit.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True only when the API call finishes without an exception. Any exception is shown to
    ''' the user and reported as False.
    ''' </summary>
    Public Function SaveProfileCertification(ByVal ProfileCertification As WC_ProfileCertificationType) As Boolean
        Dim blnResult As Boolean = False

        Try
            Dim iWebAPIClient As New WebAPIClient()

            ProfileCertification.ProfileId = ProfileId

            ' A positive ID updates the existing record with Put. Otherwise Post creates it and
            ' returns the new ID.
            If ProfileCertification.ProfileCertificationTypeID > 0 Then
                iWebAPIClient.ProfileCertificationTypes.Put(ProfileCertification.ProfileCertificationTypeID, ProfileCertification)
            Else
                ' The new ID is written onto the passed object. OpenEditCertificationScreen reads
                ' it from there after the save.
                ProfileCertification.ProfileCertificationTypeID = iWebAPIClient.ProfileCertificationTypes.Post(ProfileCertification)
            End If

            blnResult = True

        Catch ex As Exception
            MessageBox.Show("Error saving changes:" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return blnResult
    End Function

#End Region

End Class
