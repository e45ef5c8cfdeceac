' Part of the frmWebContentMain form: it declares grid cells whose events the class can handle,
' lets callers collect content IDs and set a dialog-mode flag, and runs GetSetUp when the form
' loads. If setup fails, the error is recorded and then shown to the user.
Imports BelreNo

Partial Public Class frmWebContentMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these Xceed grid cells' events.
    ''' </summary>
    Private WithEvents cellDataRow1PickListItems As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1PickListSQL As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow4ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ContentID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ParameterName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ParameterDescr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4DataType As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4PickListItems As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4PickListSQL As Xceed.Grid.ColumnManagerCell


    ''' <summary>
    ''' Appends the ID to mary_ContentIDs without checking for duplicates, and rethrows any failure
    ''' to the caller.
    ''' </summary>
    Public Sub AddContentID(ByVal ContentID As Integer)

        Try

            mary_ContentIDs.Add(ContentID)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Only stores and returns mbol_DialogMode; setting it triggers nothing here.
    ''' </summary>
    Public Property DialogMode As Boolean
        Set(ByVal value As Boolean)

            mbol_DialogMode = value

        End Set
        Get
            Return mbol_DialogMode
        End Get
    End Property
    Private Sub frmWebContentInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            GetSetUp()

        Catch ex As Exception

            ' The InnerException text is filled only when one exists, and RecordError runs before
            ' the message box appears.
            Dim objIG_Error As New IG_Error
            objIG_Error.ErrorDate = DateTime.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
