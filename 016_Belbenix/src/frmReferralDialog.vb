' Collects profile IDs through AddProfileID before the form is shown, then on load fills the
' referral-type list from the ReferralType table and shows how many profiles were gathered. Save
' walks the list in the order the IDs were added and builds one IG_referral per profile, each with
' the same type, date, notes and current user. It stops at the first insert whose answer is not
' "Referral Saved". Only a full pass sets DialogResult to OK and closes the form. Load and save
' exceptions go through RecordError, which logs them and then shows the message.
Imports BelreNo

''' <summary>
''' Records one referral of the chosen type, date and notes for each profile the caller adds with
''' AddProfileID (frmProfilesBrowser: the selected profiles), through IG_referral.InsertReferral.
''' Ends with OK once they are saved.
''' </summary>
Public Class frmReferralDialog
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Duplicates are kept, so a profile added twice gets two referrals; an empty list makes Save
    ''' insert nothing and still end with OK.
    ''' </summary>
    Private mlist_ProfileIDs As New List(Of Integer)

    ''' <summary>
    ''' Call before the form loads: the count label is set only in Load, so IDs added later are
    ''' saved but not counted.
    ''' </summary>
    Public Sub AddProfileID(ByVal ProfileID As Integer)
        mlist_ProfileIDs.Add(ProfileID)
    End Sub

    Private Sub frmReferralDialog_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lobj_Data As New IG_Data("")
            Dim ldt_Types As New DataTable
            ' Both columns are fetched, but display and value members are both ReferralType, so
            ' the description is never shown.
            lobj_Data.GetDataAdapter("Select ReferralType, ReferralTypeDescr From ReferralType Order By ReferralType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_Types)
            lobj_Data.Dispose()
            Me.ddReferralType.DataSource = ldt_Types
            Me.ddReferralType.DisplayMember = "ReferralType"
            Me.ddReferralType.ValueMember = "ReferralType"
            ' The picker starts at the current date and time, and Save stores its Value.ToString,
            ' so the saved text holds both in the current culture's format.
            Me.dtReferralDate.Value = DateTime.Now
            Me.lblProfiles.Text = mlist_ProfileIDs.Count.ToString & " profile(s) selected"
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each lint_ProfileID As Integer In mlist_ProfileIDs
                Dim lobj_Referral As New IG_referral
                lobj_Referral.ProfileID = lint_ProfileID
                ' Text is the displayed code, which equals the value here because both members are
                ' ReferralType.
                lobj_Referral.ReferralType = Me.ddReferralType.Text
                lobj_Referral.ReferralDate = Me.dtReferralDate.Value.ToString
                lobj_Referral.Username = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Referral.Notes = Me.txtNotes.Text
                Dim lstr_Result As String = lobj_Referral.InsertReferral()
                ' InsertReferral answers "Referral Saved", or the reason it saved nothing.
                If lstr_Result <> "Referral Saved" Then
                    MessageBox.Show(lstr_Result, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Exit Sub skips the reset at the end, so the cursor is restored here;
                    ' profiles before the failing one stay saved and the dialog remains open.
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' InnerException is set only when one exists; the message box comes after the log is written.
    ''' </summary>
    Private Sub RecordError(ByVal ex As Exception)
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
    End Sub

End Class
