' Collects one export parameter for a content item and saves it through
' IG_WebContentDataExportParameters. The parameter has a name, a description and a data type, plus
' either a static pick list or a dynamic SQL statement. The radio handlers keep those two modes
' exclusive by clearing the inactive mode's input, and any data type other than STRING clears
' both. Accepting saves under ContentID and returns OK. Errors in load and accept are recorded
' through IG_Error and shown to the user.
Imports BelreNo

Public Class frmSQLExportParam

    ''' <summary>
    ''' Passed unchanged to the save, so it stays 0 unless the caller sets ContentID before showing
    ''' the form.
    ''' </summary>
    Private mint_ContentID As Integer = 0
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal value As Integer)
            mint_ContentID = value
        End Set
    End Property

    Private Sub frmSQLExportParam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim formSetUp As New FormSetUp
            formSetUp.ApplyDefaults(Me)

            ' Setting the index raises SelectedIndexChanged, which enables or disables the
            ' pick-list group for the first item. The combo box needs at least one item.
            ddDataType.SelectedIndex = 0

        Catch ex As Exception
            Dim errorlog As New IG_Error

            errorlog.ErrorDate = DateTime.Now.ToString
            errorlog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errorlog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorlog.StackTrace = ex.StackTrace

            errorlog.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                errorlog.InnerException = ex.InnerException.ToString
            End If
            errorlog.FormName = Me.Name
            errorlog.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        Try
            ' Confirmation comes before validation, so answering No leaves the form open with
            ' nothing changed.
            Dim dlgDelete As DialogResult = MessageBox.Show("Are you sure you want to add this parameter?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgDelete = Windows.Forms.DialogResult.Yes Then

                If txtParameterName.Text.Trim = "" Then
                    MessageBox.Show("Please enter a parameter name.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The prefix is prepended at save, so the user types only the bare name.
                If txtParameterName.Text.StartsWith("@") Then
                    MessageBox.Show("You cannot start a parameter name with @.  This will be added by the system on save.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' SQL is validated only when present, and InvalidCharacter names the text that
                ' made it fail.
                If Not txtSQL.Text.Trim = "" Then
                    Dim validator As New IG_SQLValidator
                    If validator.IsValidSQL(txtSQL.Text.Trim) = False Then
                        MessageBox.Show(validator.InvalidCharacter & " is not allowed in this SQL statement.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                Dim contentDataExportParameters As New IG_WebContentDataExportParameters
                ' Items are comma-joined, so A, B, C becomes "A,B,C". The check in cmdAdd keeps
                ' commas out of individual items.
                Dim strList As String = ""
                If lstPickList.Items.Count > 0 Then
                    For Each strItem As String In lstPickList.Items
                        If strList.Trim = "" Then
                            strList = strItem
                        Else
                            strList &= "," & strItem
                        End If
                    Next
                End If
                ' The data type is passed as its displayed text, and an unused pick list or SQL is
                ' passed as an empty string.
                contentDataExportParameters.AddWebContentDataExportParameter(mint_ContentID, "@" & txtParameterName.Text.Trim, txtParameterDescription.Text.Trim, ddDataType.Text, strList, txtSQL.Text.Trim)
                contentDataExportParameters = Nothing

                ' Setting DialogResult closes the modal form and reports success to the caller
                ' only after the save returned.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Dim errorlog As New IG_Error

            errorlog.ErrorDate = DateTime.Now.ToString
            errorlog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errorlog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorlog.StackTrace = ex.StackTrace

            errorlog.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                errorlog.InnerException = ex.InnerException.ToString
            End If
            errorlog.FormName = Me.Name
            errorlog.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form without saving anything.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Rejected because the list is stored comma-joined. Blank text is still added as an item.
        If txtPickListItem.Text.Trim.Contains(",") Then
            MessageBox.Show("The item may not contain a comma.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            lstPickList.Items.Add(txtPickListItem.Text.Trim)
            txtPickListItem.Text = ""
            txtPickListItem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The two radio handlers set each other's Checked property, which re-raises the other handler.
    ''' The chain stops because assigning an unchanged value raises no event. For example, checking
    ''' Dynamic unchecks Static, and Static's else branch leaves Dynamic checked.
    ''' </summary>
    Private Sub rdoDynamic_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDynamic.CheckedChanged
        If rdoDynamic.Checked = True Then
            lstPickList.Items.Clear()
            grpDynamic.Enabled = True
            grpStatic.Enabled = False
            rdoStatic.Checked = False
        Else
            txtSQL.Text = ""
            grpDynamic.Enabled = False
            grpStatic.Enabled = True
            rdoStatic.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the dynamic handler: choosing static discards any SQL, and losing static discards
    ''' the pick list.
    ''' </summary>
    Private Sub rdoStatic_CheckedChanged(sender As Object, e As EventArgs) Handles rdoStatic.CheckedChanged
        If rdoStatic.Checked = True Then
            txtSQL.Text = ""
            grpStatic.Enabled = True
            grpDynamic.Enabled = False
            rdoDynamic.Checked = False
        Else
            lstPickList.Items.Clear()
            grpStatic.Enabled = False
            grpDynamic.Enabled = True
            rdoDynamic.Checked = True
        End If
    End Sub

    Private Sub ddDataType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddDataType.SelectedIndexChanged
        ' Matching is trimmed and case-insensitive, so "String" also enables the pick list. Any
        ' other type clears both the static and dynamic inputs.
        If ddDataType.SelectedItem.ToString.ToUpper.Trim = "STRING" Then
            grpPickList.Enabled = True
        Else
            grpPickList.Enabled = False
            lstPickList.Items.Clear()
            txtSQL.Text = ""
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Empties only the static pick list; any typed SQL is kept.
        lstPickList.Items.Clear()
    End Sub
End Class
