' Dialog that stores a line item ID against one ad campaign order detail record. The caller must
' set OrderDetailsID before showing it, because Load closes the form when the value is still zero.
' Save asks for confirmation, then passes the ID and the typed number to IG_AdCampaignOrder; any
' failure is logged through IG_Error and shown to the user.
Imports BelreNo

Public Class frmAdCampaignOrderAssignInvoiceLineItemID
    Private mint_OrderDetailsID As Integer = 0

    Public Property OrderDetailsID() As Integer
        Get
            Return mint_OrderDetailsID
        End Get
        Set(ByVal value As Integer)
            mint_OrderDetailsID = value
        End Set
    End Property

    Private Sub frmAdCampaignOrderAssignInvoiceLineItemID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim appSetup As New FormSetUp()
        appSetup.ApplyDefaults(Me)
        ' Zero is the field's initial value, so it means no caller supplied an ID.
        If mint_OrderDetailsID = 0 Then
            MessageBox.Show("The OrderDetailsID must be set.")
            Me.Close()
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim myResult As DialogResult
            myResult = MessageBox.Show("Are you sure you want to save this?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = DialogResult.Yes Then
                Dim AdCampaignOrderAccess As New IG_AdCampaignOrder
                ' CInt throws on empty or non-numeric text; the Catch handles that.
                AdCampaignOrderAccess.UpdateOrderDetailsLineItemIDInvoiceNumAndProfileID(mint_OrderDetailsID, CInt(txtLineItemID.Text.Trim))
            End If
            ' Closes after Yes or No alike; only an exception keeps the dialog open.
            Me.Close()

        Catch ex As Exception
            Dim myerrorobj As New IG_Error
            myerrorobj.ErrorDate = Now.ToString
            myerrorobj.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myerrorobj.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myerrorobj.StackTrace = ex.StackTrace
            myerrorobj.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myerrorobj.InnerException = ex.InnerException.ToString
            End If
            myerrorobj.FormName = Me.Name
            myerrorobj.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached on every path, since the Catch never rethrows.
        Me.Cursor = Cursors.Default
    End Sub
End Class
