' Shows a fax image and prints it on one page. Load applies shared form defaults, and the form
' disposes itself once closed. Print attaches pd_PrintPage to a new PrintDocument before printing,
' and that handler draws the picture box image.
Imports System.Drawing.Printing
Public Class frmViewFax : Inherits WC_WindowsForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmViewFax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmViewFax_CloseByVal(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub
    Private Sub GetSetUp()
        Dim mysetup As New FormSetUp
        mysetup.ApplyDefaults(Me)
    End Sub
    Private Sub pd_PrintPage( _
      ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Try
            ' The image is stretched to the page's visible clip bounds, so its aspect ratio is not
            ' kept. HasMorePages is never set, so printing ends after this page.
            ev.Graphics.DrawImage(pictureFaxImage.Image, _
                          ev.Graphics.VisibleClipBounds)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As Object, _
    ByVal e As EventArgs) Handles cmdPrint.Click
        Try
            Dim pd As System.Drawing.Printing.PrintDocument = _
              New Printing.PrintDocument()
            Dim pdlg As PrintDialog = New PrintDialog()
            pdlg.Document = pd
            AddHandler pd.PrintPage, _
              New PrintPageEventHandler(AddressOf pd_PrintPage)
            ' Print raises PrintPage on the handler attached above. Without that AddHandler,
            ' nothing would be drawn.
            pd.Print()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
