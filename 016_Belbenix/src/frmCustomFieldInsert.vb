' Collects a custom field's name, description, data type and display type, and saves it through
' IG_CustomField when the user confirms. If the third display type is chosen, it also saves each
' pick-list entry against the new field's ID, which it reads from the insert's returned message.
' The two dropdown handlers are chained: choosing any data type but the first resets the display
' type to the first entry, and that reset in turn clears and disables the pick list. On close, the
' form refreshes child records on any open frmProfilesMain.
Imports BelreNo
Public Class frmCustomFieldInsert

    Private Sub frmCustomFieldInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetSetUp()
    End Sub

    Private Sub frmCustomFieldInsert_Close(sender As Object, e As EventArgs) Handles Me.Closed

        ' Matching is by form Name, so every open form named frmProfilesMain is refreshed.
        For Each f As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If f.Name = "frmProfilesMain" Then
                Dim _frmProfiles As frmProfilesMain = f
                _frmProfiles.GetProfileChildRecords(True, Nothing)
            End If
        Next

        Me.Dispose()

    End Sub

    Private Sub GetSetUp()

        Dim cmnd As New FormSetUp

        cmnd.ApplyDefaults(Me)

        ' Setting these indexes fires the SelectedIndexChanged handlers, so the pick-list group
        ' starts disabled and the display type starts enabled.
        ddDisplayType.SelectedIndex = 0
        ddDataType.SelectedIndex = 0

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim msg As String = MessageBox.Show("Are you sure you want to save this Profile Custom Field?", "Message", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

        If msg = "Yes" Then

            Try

                Dim cf As New IG_CustomField
                Dim y As Integer
                Dim strMessage As String = ""

                cf.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                cf.DataType = ddDataType.Text
                cf.Descr = txtDescr.Text
                cf.DisplayType = ddDisplayType.Text
                cf.Name = txtFieldName.Text

                strMessage = cf.InsertCustomField

                ' parse the new ID from the returned string
                Dim strID As String = Mid(strMessage, InStr(strMessage, " ID ") + 4)

                ' Pick-list values are written only for the third display type and only when the
                ' list has entries.
                If ddDisplayType.SelectedIndex = 2 And lstPickList.Items.Count > 0 Then

                    ' write the pick list values
                    For y = 0 To lstPickList.Items.Count - 1

                        Dim val As New IG_CustomFieldValues
                        val.CustomFieldID = CInt(strID)
                        val.Value = lstPickList.Items(y).ToString

                        ' Each value insert returns a message, which is shown once per entry.
                        MessageBox.Show(val.InsertCustomField)

                    Next

                End If

                ' Only the text boxes and list are cleared; the dropdown selections stay for the
                ' next field.
                ClearForm()

            Catch ex As Exception

                ' The failure is logged with user, database and form name before the base
                ' exception is shown.
                Dim err As New IG_Error

                err.ErrorDate = System.DateTime.Now.ToString
                err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace
                err.ErrorMessage = ex.Message

                If Not ex.InnerException Is Nothing Then
                    err.InnerException = ex.InnerException.ToString
                End If

                err.FormName = Me.Name
                err.RecordError()

                MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

    Private Sub ClearForm()

        txtFieldName.Text = ""
        txtDescr.Text = ""
        lstPickList.Items.Clear()

    End Sub

    Private Sub ddDisplayType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddDisplayType.SelectedIndexChanged

        If ddDisplayType.SelectedIndex <> 2 Then
            grpPicklist.Enabled = False
            lstPickList.Items.Clear()
        Else
            grpPicklist.Enabled = True

        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Blank or whitespace-only entries are ignored, but non-blank text is added untrimmed.
        If Trim(txtPicklistItem.Text) <> "" Then
            lstPickList.Items.Add(txtPicklistItem.Text)
            txtPicklistItem.Text = ""
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If lstPickList.SelectedIndex > -1 Then
            ' Removal is by value, so with duplicate entries the first matching item is removed.
            lstPickList.Items.Remove(lstPickList.Items(lstPickList.SelectedIndex).ToString)
        End If
    End Sub

    Private Sub ddDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddDataType.SelectedIndexChanged

        ' Any data type other than the first locks the display type to its first entry.
        If ddDataType.SelectedIndex <> 0 Then
            ddDisplayType.SelectedIndex = 0
            ddDisplayType.Enabled = False
        Else
            ddDisplayType.Enabled = True

        End If
    End Sub
End Class
