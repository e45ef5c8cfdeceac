' Lets a user pick affiliation codes and a profile-update date range, then sends a manual Informz
' sync request through a web API client. On load, the date pickers default to yesterday through
' today, and the code dropdown is filled with distinct codes from the manager. The add button
' copies the dropdown choice into the list box without duplicates, and a double-click removes one.
' The sync button sends the list box contents, the two checkbox options and the current user's
' email in one config object.
Imports System.Collections.Generic
Imports System.Data
Imports System.Linq
Imports System.Windows.Forms
Imports BelreNo
Imports WelviNo

Public Class ucInformzManualSync

    Private Sub ucInformzManualSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub
    Private Sub GetSetUp()
        ' Setting the start date raises its ValueChanged handler, which moves the end picker's
        ' MinDate to start plus one day, so today.
        dteProfileLastUpdatedStart.Value = Date.Today - TimeSpan.FromDays(1)
        dteProfileLastUpdatedEnd.Value = Date.Today
        dteProfileLastUpdatedEnd.MinDate = Date.Today

        SetupAffCodeLists()
    End Sub

    Private Sub SetupAffCodeLists()
        Dim informzManager As New WC_InformzManager()
        Dim lists As List(Of WC_InformzListsAffCodes) = informzManager.GetInformzListsAffCodesList()

        If lstAffCodes IsNot Nothing Then
            ' Blank or null entries are dropped, and codes differing only in case collapse to the
            ' first seen.
            Dim affCodeList = lists.
                Where(Function(x) x IsNot Nothing AndAlso
                                   Not String.IsNullOrWhiteSpace(x.AffCode)
                                   ).
                Select(Function(x) x.AffCode).
                Distinct(StringComparer.InvariantCultureIgnoreCase)

            ddAffCodeSelector.Items.AddRange(affCodeList.ToArray)
        End If
    End Sub

    Private Sub StartSync()
        Dim selectedAffCodes As New List(Of String)
        For Each item In lstAffCodes.Items
            If item IsNot Nothing Then
                selectedAffCodes.Add(item)
            End If
        Next
        ' Each request carries only non-blank codes, even though the add button already filters
        ' them.
        selectedAffCodes = selectedAffCodes.Where(Function(x) Not String.IsNullOrWhiteSpace(x)).ToList

        ' An empty code list is accepted only when at least one of the two checkboxes is ticked.
        If Not selectedAffCodes.Any AndAlso Not cbSyncMainContacts.Checked AndAlso Not cbSyncRelatedProfiles.Checked Then
            MessageBox.Show(Me, "Please select the option to sync Main Contacts, Related Profiles, or select at least one affiliation code.", "Missing Affiliation Codes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim email As String = WC_ApplicationManager.ApplicationInstance.WC_Email

        ' The button stays disabled while the request runs, and Finally re-enables it even when
        ' the call throws.
        btnSync.Enabled = False
        Try
            Using webApiClient As New SyvaLio.WebAPIClient
                webApiClient.Informz.StartManualSync(email, New TeltaTia.ManualSyncConfigDto With
                { _
                    .AffCodes = selectedAffCodes,
                    .ProfileUpdatedMin = dteProfileLastUpdatedStart.Value,
                    .ProfileUpdatedMax = dteProfileLastUpdatedEnd.Value,
                    .SyncMainContacts = cbSyncMainContacts.Checked,
                    .SyncRelatedComProfiles = cbSyncRelatedProfiles.Checked
                })

                MessageBox.Show($"The sync with Informz is started. {email} will be notified once it is complete.", "Informz Manual Sync Started")
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            btnSync.Enabled = True
        End Try
    End Sub


    Private Sub btnAffCodeAdd_Click(sender As Object, e As EventArgs) Handles btnAffCodeAdd.Click
        If ddAffCodeSelector.Items.Count < 0 OrElse ddAffCodeSelector.SelectedItem Is Nothing Then
            Return
        End If

        Dim selectedAffCode As String = ddAffCodeSelector.SelectedItem
        ' The Contains check keeps the list box free of duplicates, which is why no de-duplication
        ' happens at sync time.
        If String.IsNullOrWhiteSpace(selectedAffCode) OrElse lstAffCodes.Items.Contains(selectedAffCode) Then
            Return
        End If

        lstAffCodes.Items.Add(selectedAffCode)
    End Sub

    Private Sub lstInformzAffCodes_DoubleClick(sender As Object, e As EventArgs) Handles lstAffCodes.DoubleClick
        If lstAffCodes.SelectedIndex >= 0 Then
            If lstAffCodes.Items.Count > 0 Then
                lstAffCodes.Items.RemoveAt(lstAffCodes.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub dteProfileLastUpdatedStart_ValueChanged(sender As Object, e As EventArgs) Handles dteProfileLastUpdatedStart.ValueChanged
        ' The end date must fall at least one day after the start. For example, a start of the 3rd
        ' makes the 4th the earliest end.
        dteProfileLastUpdatedEnd.MinDate = dteProfileLastUpdatedStart.Value + TimeSpan.FromDays(1)

    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        StartSync()
    End Sub
End Class
