' Shows, in a grid, the civic representative rows linked to one profile. ProfileID must be set
' before the form loads, because Load applies the form defaults and then queries by that id. A
' failure during load or the query is recorded through IG_Error and shown in a message box, and
' the form stays open. The update button opens frmCivic with a one-item list holding this
' profile's id.
Imports WelviNo
Imports BelreNo

Public Class frmProfilesMainCivicData
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Defaults to 0, so a form loaded without setting ProfileID queries for ProfileID = 0.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this handler handles this form's Load event.
    ''' </summary>
    Private Sub frmProfilesMainAddresses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetSetUp()
        Catch ex As Exception
            ' The error record collects the time, user, database, stack trace, message, inner
            ' exception and form name before RecordError stores it.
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

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub GetSetUp()
        Dim setup As New FormSetUp
        Call setup.ApplyDefaults(Me)
        GetCivicData()
    End Sub

    Public Sub GetCivicData()
        Try
            Dim clsData As New IG_Data("")
            Dim dt As New DataTable
            ' The inner join returns one row per representative linked to the profile, and none
            ' when no link exists.
            Dim strCivicSQL As String = "Select RepOffice,RepParty,RepDisplayName,RepPhone,RepAddress1,RepAddress2,RepCity,RepState,RepZip,RepZipExt,CivicProfiles.ProfileId,Ocid,RepFirstName,RepLastName,RepUrl,RepPhotoUrl,RepFacebook,RepTwitter,OcidDescr,Ocid from CivicProfileReps Inner Join CivicProfiles on CivicProfileReps.Id = CivicProfiles.CivicProfileRepId Where CivicProfiles.ProfileID = " & mint_ProfileID.ToString
            ' Fill loads every row into a new table, so calling this public method again replaces
            ' the grid's contents with fresh data.
            clsData.GetDataAdapter(strCivicSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            Me.dgCivicData.DataSource = dt
        Catch ex As Exception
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

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim frm As New frmCivic
        ' frmCivic takes a list of ids, so the single profile is wrapped in one.
        Dim profileIds As New List(Of Integer)
        profileIds.Add(Me.ProfileID)
        frm.addProfileIds(profileIds)
        frm.ShowInSelvaTix()
    End Sub

End Class
