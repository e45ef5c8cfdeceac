' Shows a modal picker for choosing one web content record that is not an image. On load it
' applies the form defaults, rebuilds the dataset table with a blank first row followed by the
' fetched records, and preselects the entry matching ContentID when it is above zero. Accept
' copies the selected value back into ContentID and returns OK, while Cancel returns Cancel.
' Callers set ContentID before showing the dialog and read it back after an OK result.
Imports BelreNo

Public Class frmWebContentDialogPicker
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Zero means nothing chosen; the value changes only through the property setter or on Accept.
    ''' </summary>
    Private mint_ContentID As Integer = 0

#Region "Properties"

    ''' <summary>
    ''' A value set before the form loads becomes the preselected entry; zero or a negative value
    ''' leaves the default selection in place.
    ''' </summary>
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal Value As Integer)
            mint_ContentID = Value
        End Set
    End Property
#End Region

    Private Sub frmWebContentDialogPicker_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            GetSetUp()
        Catch ex As Exception
            ' Any setup failure is recorded with the user, database and form name, then shown, and
            ' the form stays open.
            Dim le_Error As New IG_Error
            le_Error.ErrorDate = Date.Now.ToString
            le_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            le_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            le_Error.StackTrace = ex.StackTrace
            le_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then le_Error.InnerException = ex.InnerException.ToString
            le_Error.FormName = Me.Name
            le_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetSetUp()
        Try
            Dim le_form As New FormSetUp
            le_form.ApplyDefaults(Me)
            GetWebContentRecords()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetWebContentRecords()

        Try
            ' Clearing first keeps a repeated load from duplicating rows.
            dsWebContentRecords.Tables(0).Rows.Clear()

            Dim lo_Content As New IG_WebContent()

            'populate type columns

            Dim dr As DataRow = dsWebContentRecords.Tables(0).NewRow

            ' This empty first row with ContentID 0 gives the list a "no selection" entry, so
            ' accepting it yields ContentID 0.
            dr("Title") = ""
            dr("URL") = ""
            dr("ContentID") = 0
            dsWebContentRecords.Tables(0).Rows.Add(dr)

            Dim drValue As DataRow

            For Each drValue In lo_Content.GetWebContentRecordsThatAreNotImages(0).Rows
                Dim drNew As DataRow = dsWebContentRecords.Tables(0).NewRow
                drNew("Title") = drValue("Title").ToString
                drNew("URL") = drValue("URL").ToString
                ' CInt requires a numeric, non-null ContentID in every fetched row, or the load
                ' fails into the error handler.
                drNew("ContentID") = CInt(drValue("ContentID"))
                dsWebContentRecords.Tables(0).Rows.Add(drNew)
            Next

            ' This must run after the rows are added, because the value can only be selected once
            ' its row exists.
            If mint_ContentID > 0 Then ddWebContent.SelectedValue = mint_ContentID

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        ' The blank first row makes this 0.
        mint_ContentID = CInt(ddWebContent.SelectedValue)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
