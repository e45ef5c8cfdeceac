' Event handlers on the ad campaign form delete a campaign, rebuild its description from three
' dropdowns and the profile, open dialogs for order override amounts and order implementation, and
' generate non-campaign records for open agreements. Most handlers set a wait cursor, run one
' action and, on failure, fill an IG_Error with time, user, database, stack trace, message and
' form name, record it and show the message. The three dropdown handlers share
' PopulateAdCampaignDescription, which rethrows so that the calling handler does the logging.
' After a delete or an override edit, the grids are reloaded through GetAdCampaigns or
' GetAdCampaignOrders.
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports BelreNo
Imports WelviNo
Imports VelvoLin
Imports TeltaTia

Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm

        ''' <summary>
        ''' Deletes the campaign in the first selected row of dgAdCampaign after a Yes confirmation,
        ''' then reloads the campaign grid; with no selected row nothing happens and no message
        ''' appears.
        ''' </summary>
        Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click

            Me.Cursor = Cursors.WaitCursor
            Try
                Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this Campaign?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = windows.forms.DialogResult.Yes Then

                    If Me.dgAdCampaign.SelectedRows.Count > 0 Then

                        ' Only SelectedRows(0) is used, so with several rows selected just the
                        ' first is deleted; the cast expects the selected row to be an Xceed
                        ' DataRow with an AdCampaignID cell.
                        Dim lint_adcampaignID As Integer = CInt(CType(Me.dgAdCampaign.SelectedRows(0), Xceed.Grid.DataRow).Cells("AdCampaignID").Value)

                        Dim lobj_adcampaign As New IG_AdCampaign()
                        lobj_adcampaign.AdCampaignID = lint_adcampaignID
                        lobj_adcampaign.DeleteAdCampaign()
                        ' The grid is reloaded before the confirmation box, so the deleted row is
                        ' already gone when the user sees the message.
                        Me.GetAdCampaigns(0)
                        MessageBox.Show("Campaign Deleted")

                    End If

                End If

            Catch ex As Exception

                ' The logging catches in this file all fill the same IG_Error fields;
                ' InnerException is set only when the exception has one.
                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' This sits after the Try block, so the cursor is restored on both the success and the
            ' error path.
            Me.Cursor = Cursors.Default

        End Sub

        ''' <summary>
        ''' Builds txtDescr from the profile ASF, agreement year, phase and campaign type, each part
        ''' prefixed with a space and the whole trimmed. Example: ASF "ABC", year 2020, phase "2",
        ''' type "Print" gives "ABC 2020 2 Print"; with no profile, " 2020" alone is trimmed to
        ''' "2020".
        ''' </summary>
        Private Sub PopulateAdCampaignDescription()

            Try
                Dim lstr_AgreementYear As String = ""
                Dim lstr_Phase As String = ""
                Dim lstr_AdCampaignType As String = ""
                Dim lstr_ASF As String = ""

                If Me.ddAgreementYear.SelectedItem IsNot Nothing Then
                    ' Index 0 is skipped, so the first entry of each dropdown never contributes to
                    ' the description.
                    If Me.ddAgreementYear.SelectedIndex > 0 Then
                        lstr_AgreementYear = " " & CType(Me.ddAgreementYear.SelectedItem, System.Data.DataRowView)("Year").ToString
                    End If
                End If

                If Me.ddPhase.SelectedItem IsNot Nothing Then
                    If Me.ddPhase.SelectedIndex > 0 Then
                        lstr_Phase = " " & CType(Me.ddPhase.SelectedItem, System.Data.DataRowView)("Phase").ToString
                    End If
                End If

                If Me.ddAdCampaignType.SelectedItem IsNot Nothing Then
                    If Me.ddAdCampaignType.SelectedIndex > 0 Then
                        lstr_AdCampaignType = " " & CType(Me.ddAdCampaignType.SelectedItem, System.Data.DataRowView)("AdCampaignType").ToString
                    End If
                End If

                ' Skips the lookup for a blank ID or "0"; Long.Parse throws on other non-numeric
                ' text, and that exception reaches the calling handler's logger.
                If Me.txtProfileID.Text.Trim <> "" And Me.txtProfileID.Text.Trim <> "0" Then
                    Dim lobj_Data As New IG_Data("")
                    ' Top 1 takes a single ASF value for the profile ID.
                    lstr_ASF = lobj_Data.ExecuteScalarCommand("Select Top 1 ASF From Profile Where ProfileID = " & Long.Parse(Me.txtProfileID.Text.Trim()).ToString(), IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString()
                    lobj_Data.Dispose()

                    ' When the profile's ASF is blank, the displayed profile name is used in its
                    ' place.
                    If lstr_ASF.Trim = "" Then
                        lstr_ASF = Me.lblProfileName.Text.Trim
                    End If

                End If

                Me.txtDescr.Text = (lstr_ASF & lstr_AgreementYear & lstr_Phase & lstr_AdCampaignType).Trim

            Catch ex As Exception
                ' The exception is rethrown so that the dropdown handler that called this method
                ' records and shows it.
                Throw ex
            End Try

        End Sub

        ''' <summary>
        ''' Changing the agreement year only rebuilds the description text; the other fields are not
        ''' touched.
        ''' </summary>
        Private Sub ddAgreementYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAgreementYear.SelectedIndexChanged

            Try
                PopulateAdCampaignDescription()

            Catch ex As Exception

                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        ''' <summary>
        ''' Same description refresh as for the agreement year, triggered by the phase dropdown.
        ''' </summary>
        Private Sub ddPhase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddPhase.SelectedIndexChanged

            Try
                PopulateAdCampaignDescription()

            Catch ex As Exception

                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        ''' <summary>
        ''' Same description refresh, triggered by the campaign type dropdown.
        ''' </summary>
        Private Sub ddAdCampaignType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAdCampaignType.SelectedIndexChanged

            Try
                PopulateAdCampaignDescription()

            Catch ex As Exception

                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        ''' <summary>
        ''' Opens the override-amount dialog for the first selected order row that has a bound
        ''' source object, then reloads the order grid for the campaign in txtAdCampaignID.
        ''' </summary>
        Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click

            Me.Cursor = Cursors.WaitCursor

            Try
                Dim lobj_DataRow As DataRow

                For Each lobj_DataRow In Me.dgAdCampaignOrder.DataRows

                    If lobj_DataRow.IsSelected = True Then
                        If lobj_DataRow.SourceObject IsNot Nothing Then

                            Dim lfrmOverrides As New frmAdCampaignOrderDetailAssignOverrideAmounts()
                            ' The grid row's bound DataRowView is unwrapped to its typed
                            ' AdCampaignOrderRow, which is handed to the dialog.
                            lfrmOverrides.AdCampaignOrderDataRow = CType(CType(lobj_DataRow.SourceObject, DataRowView).Row, dsCampaignOrders.AdCampaignOrderRow)

                            lfrmOverrides.ShowDialog()

                            ' CInt throws if txtAdCampaignID is blank or non-numeric, and the
                            ' catch below logs it; Exit For limits the action to one row.
                            Me.GetAdCampaignOrders(CInt(Me.txtAdCampaignID.Text))
                            Exit For
                        End If
                    End If

                Next

            Catch ex As Exception

                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            Me.Cursor = Cursors.Default

        End Sub

        ''' <summary>
        ''' Only refreshes the agreements through GetAdAgreements(0) and logs any failure.
        ''' </summary>
        Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
            Try
                Me.GetAdAgreements(0)

            Catch ex As Exception

                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString
                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Unlike the override handler, this loops over every selected order row and opens the
        ''' implementation dialog for each in turn, keyed by that row's OrderDetailID cell.
        ''' </summary>
        Private Sub MenuItem27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                For Each lobj_DataRow As DataRow In Me.dgAdCampaignOrder.DataRows
                    If lobj_DataRow.IsSelected = True Then
                        Dim lFrm As New frmAdCampaignOrderImplementation

                        lFrm.OrderDetailsID = CInt(CType(lobj_DataRow, Xceed.Grid.CellRow).Cells("OrderDetailID").Value)
                        lFrm.ShowDialog()

                        ' Only an OK result shows the confirmation; any other result moves on to
                        ' the next selected row without a message.
                        If lFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                            MessageBox.Show("Record saved.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    End If
                Next

            Catch ex As Exception
                ' Errors here are shown but not recorded through IG_Error.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Cursor = Cursors.Default

        End Sub

        ''' <summary>
        ''' Collects the AgreementID of each open agreement and passes the whole list in one call to
        ''' CreateNonAdCampaignForAgreements; an empty list is still passed.
        ''' </summary>
        Private Sub cmdGenerateNonCampaigns_Click(sender As System.Object, e As System.EventArgs) Handles cmdGenerateNonCampaigns.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim lobj_ListOfAgreements As New List(Of WC_AdCampaignAgreement)
                Dim WC_AdCampaignAgreementCoreManager As New WC_AdCampaignAgreementManager
                lobj_ListOfAgreements = WC_AdCampaignAgreementCoreManager.GetOpenAdCampaignAgreementList()

                Dim llst_AgreementIDs As New List(Of Integer)

                For Each lobj_Agreement As WC_AdCampaignAgreement In lobj_ListOfAgreements
                    llst_AgreementIDs.Add(lobj_Agreement.AgreementID)
                Next

                Dim WC_AdCampaignCoreManager As New WC_AdCampaignManager
                WC_AdCampaignCoreManager.CreateNonAdCampaignForAgreements(llst_AgreementIDs)

                MessageBox.Show("Done.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub still runs the Finally block, so the cursor is reset on both paths.
                Exit Sub
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End Sub

    End Class
