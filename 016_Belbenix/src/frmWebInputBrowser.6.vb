' Menu commands for a web input browser form that works on two grids: dgWebInputView, whose rows
' are worked through by ResponseID, and dgWebInput, whose rows hold profile IDs, invoice numbers,
' responses and refund flags for each response. Most handlers walk the selected view rows and, for
' each one, take the first dgWebInput row with the same ResponseID, then open profiles, invoices
' or attachments from its cells. Saving sends the changed rows of dsWebInput to IG_WebInput, while
' deleting goes through the credit card refund dialog, deletes the IDs held in the form's
' mary_RefundedIDs and mary_NotRefundedIDs lists and reloads both grids. Handlers that don't
' rethrow log failures through IG_Error and show a message box, so one bad row stops the rest of
' that command.
#Region " Imports "



#End Region

Imports ASP
Imports System.Windows.Forms
Imports System.Data.DataTableExtensions
Imports BelreNo

Partial Public Class frmWebInputBrowser
	Inherits WC_WindowsForm

#Region " Member Variables "


#End Region

#Region " Form Methods "

    ''' <summary>
    ''' Highlights a view row with SystemColors.Info when any dgWebInput row with the same
    ''' ResponseID has CreateProfile1 set and WC_ProfileID1 still 0; for example, view row 42
    ''' matched by a detail row with CreateProfile1 True and WC_ProfileID1 0 turns yellow, but with
    ''' WC_ProfileID1 17 it does not. Colors are only set, never cleared, and every view row is
    ''' checked against every detail row.
    ''' </summary>
    Private Sub FormatWebInputViewGrid()

        Try

            Dim dr As Xceed.Grid.DataRow

            Dim drParentProfile As Xceed.Grid.DataRow
            Dim ProfileID As Integer
            Dim ParentProfileID As Integer

            Dim objIG_WebInput As New IG_Profile
            Dim ResponseID As Integer = 0

            For Each drParentProfile In dgWebInputView.DataRows

                ' CType fails on a cell that holds no number, and the exception goes up to the
                ' caller through the rethrow below.
                ResponseID = CType(drParentProfile.Cells("ResponseID").Value, Integer)

                For Each dr In dgWebInput.DataRows
                    If CType(dr.Cells("ResponseID").Value, Integer) = ResponseID Then

                        If CType(dr.Cells("CreateProfile1").Value, Boolean) AndAlso CType(dr.Cells("WC_ProfileID1").Value, Integer) = 0 Then

                            drParentProfile.BackColor = SystemColors.Info

                        End If
                    End If

                Next

            Next
        Catch ex As Exception
            Throw ex

        End Try


    End Sub
    ''' <summary>
    ''' Opens the profile in WC_ProfileID1 for each selected view row, using only the first
    ''' dgWebInput row whose ResponseID matches.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Try

            Dim dg As Xceed.Grid.DataRow
            Dim drParentProfile As Xceed.Grid.DataRow
            Dim ProfileID As Integer = 0
            Dim ParentProfileID As Integer = 0

            Dim objIG_WebInput As New IG_Profile

            For Each dg In dgWebInputView.DataRows

                If dg.IsSelected Then
                    ProfileID = CType(dg.Cells("ResponseID").Value, Integer)
                    For Each drParentProfile In dgWebInput.DataRows
                        If CType(drParentProfile.Cells("ResponseID").Value, Integer) = ProfileID Then
                            ParentProfileID = CType(drParentProfile.Cells("WC_ProfileID1").Value, Integer)
                            ' An ID of zero or less means no profile is linked, so that response
                            ' is skipped without a message.
                            If ParentProfileID > 0 Then
                                objIG_WebInput.AddProfileToProfileMainForm(ParentProfileID, True, -1)
                            End If
                            ' Stops at the first match, so later detail rows with the same
                            ' ResponseID are never read.
                            Exit For
                        End If
                    Next
                End If
            Next

        Catch ex As Exception

            ' The failure is recorded first and then shown; any selected rows after the failing
            ' one are not processed.
            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as the WC_ProfileID1 command but opens the profile stored in
    ''' WC_ProfileID2 of the first matching detail row.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Try

            Dim dg As Xceed.Grid.DataRow
            Dim drParentProfile As Xceed.Grid.DataRow
            Dim ProfileID As Integer = 0
            Dim ParentProfileID As Integer = 0

            Dim objIG_WebInput As New IG_Profile

            For Each dg In dgWebInputView.DataRows

                If dg.IsSelected Then
                    ProfileID = CType(dg.Cells("ResponseID").Value, Integer)
                    For Each drParentProfile In dgWebInput.DataRows
                        If CType(drParentProfile.Cells("ResponseID").Value, Integer) = ProfileID Then
                            ParentProfileID = CType(drParentProfile.Cells("WC_ProfileID2").Value, Integer)
                            If ParentProfileID > 0 Then
                                objIG_WebInput.AddProfileToProfileMainForm(ParentProfileID, True, -1)
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next

        Catch ex As Exception

            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Gathers the WC_InvoiceNum of the first matching detail row for each selected view row into a
    ''' comma-separated list. It then opens one invoices window filtered to those numbers, for
    ''' example 1001 and 1005 give the list 1001,1005.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click


        Try

            Dim dg As Xceed.Grid.DataRow
            Dim drParentProfile As Xceed.Grid.DataRow
            Dim ProfileID As Integer = 0
            Dim ParentProfileID As Integer = 0
            Dim SQLText As String = ""
            Dim objInvoicesmain As frmInvoicesMain

            For Each dg In dgWebInputView.DataRows

                If dg.IsSelected Then
                    ProfileID = CType(dg.Cells("ResponseID").Value, Integer)
                    For Each drParentProfile In dgWebInput.DataRows
                        If CType(drParentProfile.Cells("ResponseID").Value, Integer) = ProfileID Then
                            ' Only positive invoice numbers are added, so each list entry is an
                            ' integer's text, and responses without an invoice add nothing.
                            If CType(drParentProfile.Cells("WC_InvoiceNum").Value, Integer) > 0 Then
                                If SQLText = "" Then
                                    SQLText = drParentProfile.Cells("WC_InvoiceNum").Value.ToString
                                Else
                                    ' Two selected responses with the same invoice add that number
                                    ' twice, which the IN list below tolerates.
                                    SQLText = SQLText & "," & drParentProfile.Cells("WC_InvoiceNum").Value.ToString
                                End If
                            End If
                            Exit For

                        End If
                    Next

                End If
            Next

            ' With no invoices found no window is opened, since an empty IN list would not be a
            ' valid query.
            If Not SQLText = String.Empty Then

                objInvoicesmain = New frmInvoicesMain
                ' Uses this form's MDI parent as the new window's parent, so the invoices form
                ' opens in the same container.
                objInvoicesmain.MdiParent = Me.ParentForm
                objInvoicesmain.WindowState = FormWindowState.Maximized
                objInvoicesmain.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice

                ' The filter is passed as query text, for example "Select * From Invoice Where
                ' InvoiceNum in (1001,1005)".
                objInvoicesmain.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & SQLText & ")"
                objInvoicesmain.ShowInSelvaTix()
            End If


        Catch ex As Exception


            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Saves edited responses by sending ID, ResponseID and Response of each changed dsWebInput row
    ''' to UpdateWebInputResponse.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click


        ' The cursor is set before the Try, and since the Catch does not rethrow, the reset at the
        ' end is always reached.
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim dr As Xceed.Grid.DataRow
            Dim objIG_WebInput As New IG_WebInput

            ' EndEdit commits any cell still being edited into the bound dataset, so that
            ' HasChanges and GetChanges see it.
            For Each dr In dgWebInput.DataRows
                dr.EndEdit()
            Next

            ' When nothing changed, no update is made and no confirmation is shown.
            If dsWebInput.HasChanges Then
                For Each row As DataRow In dsWebInput.Tables(0).GetChanges().Rows


                    objIG_WebInput.UpdateWebInputResponse(CInt(row("ID")), CInt(row("ResponseID")), row("Response").ToString)
                Next

                MessageBox.Show("Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes web input through the refund dialog: after confirmation, it passes the ResponseID of
    ''' each selected dgWebInput row whose Encrypted cell is 1 to frmCreditCardRefunds. When that
    ''' dialog returns OK, it deletes the IDs in both result lists.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click


        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmCCRefunds As New frmCreditCardRefunds
            frmCCRefunds.CreditCardRefundMode = frmCreditCardRefunds.CreditCardRefundModeEnum.WebInput
            Dim drDispositionOfRefundChecks As DialogResult

            drDispositionOfRefundChecks = MessageBox.Show("Are you sure you want to delete all records for the selected Web Input Response ID?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If drDispositionOfRefundChecks = Windows.Forms.DialogResult.Yes Then
                Dim drWebInput As Xceed.Grid.DataRow
                Dim objIG_WebInput As New IG_WebInput
                For Each drWebInput In dgWebInput.DataRows
                    If drWebInput.IsSelected Then
                        ' Selected rows whose Encrypted value is not 1 are not passed to the
                        ' refund dialog.
                        If CType(drWebInput.Cells("Encrypted").Value, Integer) = 1 Then
                            frmCCRefunds.AddWebInputResponseIDToWebInputArrayList(CType(drWebInput.Cells("ResponseID").Value, Integer))
                        End If
                    End If
                Next
                ' ShowDialog blocks until the refund form closes, so the result lists below are
                ' read only after it finishes.
                frmCCRefunds.ShowDialog()

                If frmCCRefunds.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' These two form-level lists are only read here, and whatever IDs they hold
                    ' when the dialog returns OK are the ones deleted, refunded or not.
                    For Each pRefundedID As Integer In Me.mary_RefundedIDs
                        objIG_WebInput.DeleteWebInputrecords(pRefundedID)
                    Next

                    For Each pNotRefundedID As Integer In Me.mary_NotRefundedIDs
                        objIG_WebInput.DeleteWebInputrecords(pNotRefundedID)
                    Next
                End If
                ' Both grids are reloaded after the dialog whatever its result, so the view
                ' matches the database after any deletions.
                GetWebInput()
                GetWebInputView()
                MessageBox.Show("Records Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Looks up the TransactionKey stored in CC_Authorizations for the row's card number. If one
    ''' exists, it voids that transaction through the row's credit card gateway and then deletes the
    ''' authorization rows for that card. Exceptions go back to the caller.
    ''' </summary>
    Private Sub CheckForCCAuthorizationAndDeleteIt(ByVal row As Xceed.Grid.DataRow)

        Try
            Dim objData As New IG_Data("")
            ' Single quotes in the card number are doubled so the value stays inside the SQL
            ' string literal.
            Dim TransactionKey As String = objData.ExecuteScalarCommand("Select TransactionKey From CC_Authorizations Where CardNum = '" & row.Cells("CreditCardNumber").Value.ToString.Replace("'", "''") & "'", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            ' An empty key means no authorization is recorded, so nothing is voided or deleted.
            If TransactionKey.Length > 0 Then

                Dim objIG_AuthNet As New IG_AuthNet
                Dim objIG_CCGateway As New IG_CCGateway
                Dim dsCCGatewaysRow As dsCCGateways.CCGatewaysRow
                Dim CCGatewayID As Integer = 0
                ' This tests the cell object, not its value, and looks up the gateway of the row's
                ' payment type.
                If row.Cells("PaymentTypeID") IsNot Nothing Then
                    CCGatewayID = CType(objData.ExecuteScalarCommand("Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & CType(row.Cells("PaymentTypeID").Value, Integer).ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                End If
                ' A gateway ID of 0, because the payment type has none or the cell was missing,
                ' falls back to the gateway of the default payment type in Settings.
                If CCGatewayID = 0 Then
                    Dim PaymentTypeID As Integer = CType(objData.ExecuteScalarCommand("Select Revenue_DefaultPaymentTypeID From Settings", IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                    CCGatewayID = CType(objData.ExecuteScalarCommand("Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & PaymentTypeID, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                End If
                dsCCGatewaysRow = objIG_CCGateway.GetCCGatewayDataRow(CCGatewayID)
                ' The void is sent before the delete, so if it throws, the authorization row is
                ' left in place.
                objIG_AuthNet.VoidTransaction(dsCCGatewaysRow.AuthNet_APILogin, dsCCGatewaysRow.AuthNet_APITranKey, TransactionKey)

                objData.ExecuteDeleteCommand("Delete From CC_Authorizations Where CardNum = '" & row.Cells("CreditCardNumber").Value.ToString.Replace("'", "''") & "'", Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' For each selected view row, opens every attachment listed in AttachmentContentID, a
    ''' comma-separated list of content IDs, through IG_WebContent with the current user's role ID,
    ''' while a progress bar is shown.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim drWebInputView As Xceed.Grid.DataRow

            Dim objIG_WebContent As New IG_WebContent
            Dim objIG_ProgressBar As New IG_ProgressBar

            objIG_ProgressBar.ShowProgressBar()

            For Each drWebInputView In dgWebInputView.DataRows
                If drWebInputView.IsSelected Then
                    ' A cell that is "0" or blank means the row has no attachments and is skipped
                    ' whole.
                    If drWebInputView.Cells("AttachmentContentID").Value.ToString.Trim <> "0" And drWebInputView.Cells("AttachmentContentID").Value.ToString.Trim <> "" Then

                        Dim AttachmentContentIDs As String() = drWebInputView.Cells("AttachmentContentID").Value.ToString.Split(",")

                        ' enumerate through the contents
                        For Each AttachmentContentID As String In AttachmentContentIDs

                            ' Entries are trimmed and blanks or "0" are dropped, so "12, 0,15"
                            ' opens content 12 and 15; an entry that is not a number fails the
                            ' CType and stops the command.
                            If (AttachmentContentID.Trim <> "" And AttachmentContentID.Trim <> "0") Then


                                objIG_WebContent.OpenWebContentDocumentLocally(CType(AttachmentContentID.Trim, Integer), WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)

                            End If

                        Next

                    End If
                End If
            Next

            objIG_WebContent = Nothing
            objIG_ProgressBar.CloseProgressBar()

        Catch ex As Exception

            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the web addresses listed in AttachmentURL, a comma-separated list, for each selected
    ''' view row.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim drWebInputView As Xceed.Grid.DataRow
            Dim objIG_WebContent As New IG_WebContent

            For Each drWebInputView In dgWebInputView.DataRows
                If drWebInputView.IsSelected Then
                    If drWebInputView.Cells("AttachmentURL").Value.ToString.Trim <> "0" And drWebInputView.Cells("AttachmentContentID").Value.ToString.Trim <> "" Then

                        Dim AttachmentURLs As String() = drWebInputView.Cells("AttachmentURL").Value.ToString.Split(",")

                        For Each AttachmentURL As String In AttachmentURLs
                            If AttachmentURL.Trim <> "" And AttachmentURL.Trim <> "0" Then
                                Dim AttachmentUri As Uri = Nothing
                                ' Each trimmed entry must parse as an absolute URI with the http
                                ' or https scheme before Process.Start hands it to the shell.
                                ' Relative paths, other schemes and unparsable text are skipped
                                ' without a message.
                                If Uri.TryCreate(AttachmentURL.Trim, UriKind.Absolute, AttachmentUri) AndAlso (AttachmentUri.Scheme = Uri.UriSchemeHttp OrElse AttachmentUri.Scheme = Uri.UriSchemeHttps) Then
                                    System.Diagnostics.Process.Start(AttachmentUri.AbsoluteUri)
                                End If
                            End If
                        Next

                    End If
                End If
            Next

            objIG_WebContent = Nothing

        Catch ex As Exception

            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the page list only the first time the dropdown opens with no items, so later openings
    ''' reuse the loaded names.
    ''' </summary>
    Private Sub ddPageName_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles ddPageName.DropDown

        Me.Cursor = Cursors.WaitCursor

        Try
            ' If GetPageNames adds nothing, the list stays empty and the load runs again on the
            ' next opening.
            If Me.ddPageName.Items.Count = 0 Then
                Me.GetPageNames()
            End If
        Catch ex As Exception
            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)


        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the questions each time the dropdown opens, using the trimmed text of ddPageName, so
    ''' the list follows the page currently chosen.
    ''' </summary>
    Private Sub ddQuestion_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles ddQuestion.DropDown

        Me.Cursor = Cursors.WaitCursor

        Try
            Me.GetQuestions(CType(Me.ddPageName.Text, String).Trim)
        Catch ex As Exception
            Dim objIG_Error As New IG_Error

            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If

            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)


        End Try

        Me.Cursor = Cursors.Default

    End Sub
#End Region

End Class
