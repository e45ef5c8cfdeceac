' Collects the fields of one new adjustment, writes it through the adjustment object inside a
' database transaction, and refreshes open invoice and profile screens when the form closes. On
' load the form applies defaults, fills the adjustment type list from the AdjustmentType table and
' requests a batch number for the current year. The profile ID box can be typed into, set to zero
' by the None button, or targeted by a profile browser that is given this form's name and that
' box's name. Every change to the box runs a lookup of a profile value for the label.
' SqlConnection1 is shared by the type load, the profile lookup and the save, and each of them
' opens and closes it.
Imports System.Data.SqlClient


Imports BelreNo
Imports SyvaLio

Public Class frmAdjustmentInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Holds the name of the calling form; in this class it is only read and written through
    ''' CallingFormsName.
    ''' </summary>
    Private m_CallingFormsName As String
    Public Property CallingFormsName() As String
        Get
            Return m_CallingFormsName
        End Get
        Set(ByVal value As String)
            m_CallingFormsName = value
        End Set
    End Property

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub

    ''' <summary>
    ''' Walks the application's open forms after this one closes. It reloads invoices and their
    ''' child records on any invoice main form, and profile child records on any profile main form,
    ''' so that the new adjustment appears there. The form is disposed afterwards.
    ''' </summary>
    Private Sub frm_Close(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        Try
            Dim openforms As List(Of System.Windows.Forms.Form) = WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            ' Refresh invoice form with new adjustment
            For Each Frm As System.Windows.Forms.Form In openforms
                If Frm.Name = "frmInvoicesMain" Then
                    ' DirectCast relies on a form named frmInvoicesMain being of that type; a form
                    ' with that name but another type would throw here.
                    DirectCast(Frm, Belbenix.frmInvoicesMain).GetInvoices()
                    DirectCast(Frm, Belbenix.frmInvoicesMain).GetInvoiceChildRecords()
                End If
                ' Refresh profile form with new adjustment
                If Frm.Name = "frmProfilesMain" Then
                    DirectCast(Frm, Belbenix.frmProfilesMain).GetProfileChildRecords(True, Nothing)
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try

        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        'Do apply form defaults
        Dim FormSetup As New Belbenix.FormSetUp()
        FormSetup.ApplyDefaults(Me)

        GetAdjustmentTypes()

        ' Get next batch number
        Dim IG_Batch As New Belbenix.IG_Batch
        ' The current year, taken from DateTime.Now, is passed in; the number shown is later
        ' copied into BatchCreation on save.
        txtBatchNumber.Text = IG_Batch.GetBatchNumber(DateTime.Now.Year)
        IG_Batch = Nothing


    End Sub

    Private Sub GetAdjustmentTypes()
        ' ********************************************************************
        ' Function retrieves Adjustment Types
        '
        ' Parameters: none
        '
        ' Returns: Nothing
        ' ********************************************************************

        Try
            ' Clearing first stops repeated calls from adding the same type rows to the dataset
            ' again.
            DsAdjustmentTypes1.Clear()
            daAdjustmentTypes.SelectCommand.CommandText = "Select * From AdjustmentType Order By AdjustmentType ASC"
            daAdjustmentTypes.Fill(DsAdjustmentTypes1)

        Catch ex As Exception
            Throw ex
        Finally
            ' Fill opens a closed connection itself and closes it again, so this check only acts
            ' if the connection was left open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim response As String
        ' SAVE CHANGES
        ' ******************************************************************
        ' Function saves new adjustment
        '
        ' Returns: Nothing
        ' ******************************************************************
        Me.Cursor = Cursors.WaitCursor

        ' The dialog result is converted to its name, so the check below compares against the text
        ' "Yes".
        response = MessageBox.Show("Are you sure you want to save this Adjustment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information) _
                 .ToString

        If response = "Yes" Then
            Try

                Dim Adjustment As New Belbenix.IG_Adjustment()
                ' CDec and CInt throw on blank or non-numeric text, such as an empty payment ID
                ' box. That happens before the connection opens, and the outer Catch rethrows it.
                ' Every numeric box therefore needs a value, 0 included.
                Adjustment.AdjustmentAmount = CDec(txtAmount.Text)
                Adjustment.DateChanged = DateTime.Now.ToString()
                Adjustment.DateCreated = DateTime.Now.ToString()
                Adjustment.InvoiceNum = CInt(txtInvoiceNum.Text)
                Adjustment.Descr = txtDescr.Text
                Adjustment.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
                Adjustment.AdjustmentType = ddAdjustmentType.Text
                Adjustment.Refno = txtRefno.Text
                Adjustment.ProfileID = CInt(txtProfileID.Text)
                Adjustment.PaymentID = CInt(txtPaymentID.Text)
                Adjustment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                ' The adjustment date keeps only the short date text, while ApplyDate below keeps
                ' both date and time text.
                Adjustment.AdjustmentDate = dteAdjustmentDate.Value.ToShortDateString()
                Adjustment.ProfileID = CInt(txtProfileID.Text)
                Adjustment.BatchCreation = txtBatchNumber.Text
                Adjustment.BatchPosting = ""

                Adjustment.ApplyDate = dteApplyDate.Value.ToString()
                Adjustment.InvoiceLineItemID = CInt(txtInvoiceLineItemID.Text)
                Adjustment.UnappliedPaymentID = CInt(txtUnappliedPaymentID.Text)


                SqlConnection1.Open()
                Dim Trans As SqlClient.SqlTransaction
                ' A single transaction covers the insert; the message returned by InsertAdjustment
                ' is shown to the user only after Commit succeeds.
                Trans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try

                    response = Adjustment.InsertAdjustment(SqlConnection1, Trans)

                    ' Successful so commit changes
                    Trans.Commit()
                    ' Tell user everything is ok
                    MessageBox.Show(response, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' Error occurred, so record it
                    Dim ErrorLog As New Belbenix.IG_Error
                    ' On failure the error record gets the time, user, database name, stack,
                    ' message and inner exception text before RecordError runs. The transaction is
                    ' then rolled back with the same exception.
                    ErrorLog.ErrorDate = DateTime.Now.ToString()
                    ErrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ErrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    ErrorLog.StackTrace = ex.StackTrace
                    ErrorLog.ErrorMessage = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        If ex.InnerException IsNot Nothing Then
                            ErrorLog.InnerException = ex.InnerException.ToString
                        End If
                    End If

                    ErrorLog.FormName = Me.Name
                    ErrorLog.RecordError()

                    ' Rollback all DB changes
                    IG_SQLTransaction.RollBackTransaction(Trans, ex)
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
                ' Runs whether the insert committed or was rolled back; closing also triggers the
                ' refresh in frm_Close.
                Me.Close()
            Catch ex As Exception
                Throw ex
            End Try

        End If
        ' Reached after either answer to the question, and restores the wait cursor set at the
        ' start.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns the text as a number with two decimals, so "12.5" becomes "12.50" and "3" becomes
    ''' "3.00". Blank or whitespace-only text comes back as an empty string, and non-numeric text
    ''' makes CDec throw.
    ''' </summary>
    Private Function GetNumberFormat(ByVal NumberToFormat As String) As String
        ' Create new Ammount
        Try
            If Trim(NumberToFormat) <> "" Then
                Return Format(CDec(NumberToFormat), "0.00").ToString
            Else
                Return Trim(NumberToFormat)
            End If
        Catch ex As Exception
            Throw ex
        End Try


    End Function

    Private Sub FormatAmountTextBoxes()
        Try
            txtAmount.Text = GetNumberFormat(txtAmount.Text)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Handles Leave on the amount box, so the amount is reformatted whenever focus moves away from
    ''' it.
    ''' </summary>
    Private Sub txtAmountFields_TextChanged(sender As Object, e As EventArgs) Handles txtAmount.Leave
        FormatAmountTextBoxes()
    End Sub

    ''' <summary>
    ''' Leaving the reference box also reformats the amount box.
    ''' </summary>
    Private Sub AmountFields_TextChanged(sender As Object, e As EventArgs) Handles txtRefno.Leave
        FormatAmountTextBoxes()

    End Sub


    Private Sub ClearForm()
        ' "0.00" matches the shape that GetNumberFormat produces for a zero amount.
        txtAmount.Text = "0.00"
        txtDescr.Text = ""

    End Sub

    Private Sub cmdDone_Click(sender As Object, e As EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub GetProfileName()
        ' The query is skipped for "0", which the None button sets, and for blank or
        ' whitespace-only text.
        If txtProfileID.Text <> "0" And Trim(txtProfileID.Text) <> "" Then
            Try
                SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                Dim reader As SqlDataReader = SqlCommand1.ExecuteReader
                ' If several rows match, the label ends with the last one; if none match, the
                ' label keeps its previous text.
                While reader.Read()
                    lblProfileName.Text = reader(0).ToString
                End While
                reader.Close()
            Catch ex As Exception
                Throw ex
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fires on every change to the text, so each typed character runs its own query.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        GetProfileName()
    End Sub

    Private Sub cmdProfileLookUp_Click(sender As Object, e As EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New Belbenix.frmProfilesBrowser
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        ' Tells the browser which form and which control to target, and that only one profile is
        ' expected.
        frm.CallingFormsName = "frmAdjustmentInsert"
        frm.CallingFormsControlToPopulate = "txtProfileID"
        frm.MultipleProfilesToReturn = False
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNone_Click(sender As Object, e As EventArgs) Handles cmdNone.Click
        ' Zero means no profile; the TextChanged handler then skips the lookup and leaves the
        ' label as it was.
        txtProfileID.Text = "0"

    End Sub
End Class
