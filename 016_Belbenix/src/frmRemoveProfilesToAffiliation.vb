''' <summary>
''' The counterpart of frmAddProfilesToAffiliation: removes the chosen affiliation code from every
''' profile the caller lists in lstProfileIDs (frmProfilesBrowser: the selected profiles).
''' </summary>
Public Class frmRemoveProfilesToAffiliation
#Region "Form Level Events"

    Private Sub frmRemoveProfilesToAffiliation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.GetSetUp()
    End Sub

    Private Sub frmRemoveProfilesToAffiliation_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Me.Dispose()
    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' SqlConnection1 and SqlCommand1 are form fields reused here; the command text is set before
    ''' the connection opens.
    ''' </summary>
    Private Sub GetSetUp()

        Try
            Dim SQLReader As SqlClient.SqlDataReader

            Dim MyForm As New FormSetUp
            MyForm.ApplyDefaults(Me)

            ' Cleared first so that loading again does not list the codes twice.
            Me.ddAffCode.Items.Clear()


            Me.SqlCommand1.CommandText = "Select AffCode From Affiliation Order By AffCode ASC"
            Me.SqlConnection1.Open()
            SQLReader = Me.SqlCommand1.ExecuteReader

            While SQLReader.Read
                Me.ddAffCode.Items.Add(SQLReader("AffCode").ToString)
            End While
            SQLReader.Close()
            Me.SqlConnection1.Close()

            ' Pre-select the first code so Remove has one whenever any exist.
            If ddAffCode.Items.Count > 0 Then ddAffCode.SelectedIndex = 0

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection only when the reader loop failed before its own close; on
            ' success it is already closed.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        Me.Cursor = Cursors.WaitCursor

        ' The answer is compared by its name, "Yes"; the wait cursor stays on while the question
        ' is open.
        If MessageBox.Show("Are you sure you want to remove the selected Affiliation Code from all these Profiles?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then

            Dim I As Integer
            Dim Item As IG_ProfileAffCode

                        ' Goes through every entry in lstProfileIDs in order; CInt throws on an
                        ' entry that is not a whole number, which ends the loop with the earlier
                        ' profiles already changed.
                        For I = 0 To Me.lstProfileIDs.Items.Count - 1

                Item = New IG_ProfileAffCode
                ' The same selected code is applied to every profile.
                Item.AffCode = Me.ddAffCode.Text
                Item.ProfileID = CInt(Me.lstProfileIDs.Items.Item(I).ToString)
                Item.DeleteAffCode(Nothing, Nothing)
                Item = Nothing
            Next

            ' Shown once after the loop; the form closes only after a Yes, while No leaves it
            ' open.
            MessageBox.Show("Affiliation removed from Profiles", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Close()

        End If


        Me.Cursor = Cursors.Default
    End Sub

#End Region
End Class
