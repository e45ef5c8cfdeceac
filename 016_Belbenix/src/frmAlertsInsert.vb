''' <summary>
''' Lets the user enter a new alert, with default layout from FormSetUp applied on load. A pair of
''' Open/Closed radio buttons is kept in step with txtOpen, which holds "True" or "False". On a
''' confirmed save, it builds an IG_Alert from the chosen state and the description and stamps both
''' dates with the current time. It then shows the message InsertAlert returns and clears the
''' description for the next entry.
''' </summary>
Public Class frmAlertsInsert
    Inherits WC_WindowsForm

#Region "Form Loading"

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmContactsMain_Close(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Friend Sub GetSetUp()
        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)
    End Sub

#End Region

#Region "Radio Buttons Set Up"
    Private Sub txtOpen_TextChanged(sender As Object, e As System.EventArgs) Handles txtOpen.TextChanged

        ' Any text other than exactly "True", including empty, selects Closed, so one radio button
        ' always ends up checked.
        If txtOpen.Text = "True" Then
            rdoOpen.Checked = True
            rdoClosed.Checked = False
        Else
            rdoOpen.Checked = False
            rdoClosed.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Writing txtOpen raises txtOpen_TextChanged, which sets the radios again; the cycle stops
    ''' because assigning an unchanged value raises no further event.
    ''' </summary>
    Private Sub rdoOpen_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoOpen.CheckedChanged
        If rdoOpen.Checked = True Then
            txtOpen.Text = "True"
        Else
            txtOpen.Text = "False"
        End If
    End Sub

    Private Sub rdoClosed_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoClosed.CheckedChanged
        If rdoClosed.Checked = True Then
            txtOpen.Text = "False"
        Else
            txtOpen.Text = "True"
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub cmdSave_Click_1(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        ' The DialogResult is compared by its name, so only the Yes button proceeds.
        If MessageBox.Show("Are you sure you want to save this Alert?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
            Try
                Dim oconts As New IG_Alert
                If rdoOpen.Checked Then
                    oconts.IsOpen = 1
                Else
                    oconts.IsOpen = 0
                End If
                oconts.Descr = txtDescr.Text
                ' Both dates are stored as text in the current culture's format.
                oconts.DateCreated = Date.Now.ToString
                oconts.DateChanged = Date.Now.ToString
                MessageBox.Show(oconts.InsertAlert(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' Only the description is cleared; the open/closed choice carries over to the next
                ' alert.
                ClearForm()
            Catch ex As Exception
                Throw (ex)
            End Try
        End If
    End Sub

    Private Sub ClearForm()
        txtDescr.Text = ""
    End Sub
    Private Sub cmdDone_Click(sender As Object, e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

#End Region


End Class
