' Loads one profile's event sign-ups and attendance into grids when the form opens. Load points
' the connection at the application's database, then GetSetup applies form defaults, calls GetData
' and hides the CEU count field for one license type. GetData reads the ProfileID value, so
' ProfileID must be set before the form is shown. Failures during load are recorded as errors and
' shown to the user rather than closing the form.
Imports System.Data.SqlClient
Imports BelreNo
Partial Public Class frmProfilesMainEvents
    Inherits WC_WindowsForm

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Private Sub frmProfilesMainEvents_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Set before GetSetup, because GetData fills from the database during that call.
            SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            GetSetup()
        Catch ex As Exception
            ' Any failure from setup or data loading is logged with user, database and form name.
            Dim err As New Belbenix.IG_Error
            err.ErrorDate = System.DateTime.Now.ToString()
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

    Private Sub GetSetup()
        Dim S As FormSetUp = New FormSetUp
        S.ApplyDefaults(Me)

        GetData()

        If WC_WindowsFormApplication.GetProductLicenseManager.HasSyvaTixCore = True Then
            txtCEUCount.Visible = False
            Label3.Visible = False
        End If

    End Sub

    Sub GetData()
        Try
            ' Cleared first so rows from an earlier call are not left mixed with the new fill.
            Me.DsProfileEventSignUps1.Tables("EventSignUps").Clear()
            ' Newest events come first; only sign-ups with matching EventList and EventPrice rows
            ' appear.
            Me.daEventSignUps.SelectCommand.CommandText = "SELECT EventSignUps.*, EventList.EventName, EventList.EventDate, EventPrice.Descr as ItemDescr FROM EventSignUps INNER JOIN EventList ON EventSignUps.EventID = EventList.EventId  Inner Join EventPrice ON EventSignUps.EventPriceID = EventPrice.EventPriceID WHERE EventSignUps.ProfileID = " & mint_ProfileID.ToString & " Order By EventDate DESC"
            Me.daEventSignUps.Fill(Me.DsProfileEventSignUps1, "EventSignUps")

            GetAttendance("")
            ' Runs after GetAttendance so it receives the attendee table as that call leaves it.
            GetAttendanceCount(Me.DsProfileEventAttendees1.Tables("EventAttendees"))
            Dim GS As New IG_GridState
            GS.GetGridState(WC_ApplicationManager.ApplicationInstance.WC_UserNum, Me, dgEventSignUps)

            Dim dgutils As New IG_DataGridUtilities
            dgutils.AddEmailAndURLHyperlinks(dgEventAttendees, Me)
            dgutils.AddEmailAndURLHyperlinks(dgEventSignUps, Me)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
