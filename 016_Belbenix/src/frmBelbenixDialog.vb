Imports BelreNo

''' <summary>
''' Shows the current news items (IG_WelraNoUtilities.GetBelbenixNewsItemsToDisplay): their titles, and
''' the selected one's content. "Do not show these again" adds the shown items to the application's
''' Belbenix_NewsContentIDs, which the news query leaves out unless OverrideDoNoShowSettingFlag is set
''' (as the Help menu's news command sets it).
''' </summary>
Public Class frmBelbenixDialog
    Inherits WC_WindowsForm

    Private mbol_OverrideDoNoShowSettingFlag As Boolean = False
    Private mdt_NewsItems As New DataTable

    Public Property OverrideDoNoShowSettingFlag() As Boolean
        Get
            Return mbol_OverrideDoNoShowSettingFlag
        End Get
        Set(ByVal value As Boolean)
            mbol_OverrideDoNoShowSettingFlag = value
        End Set
    End Property

    Private Sub frmBelbenixDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim clsCorpUtil As New IG_WelraNoUtilities
            mdt_NewsItems = clsCorpUtil.GetBelbenixNewsItemsToDisplay(mbol_OverrideDoNoShowSettingFlag)
            lstNews.DataSource = mdt_NewsItems
            lstNews.DisplayMember = "ContentTitle"
            lstNews.ValueMember = "ContentID"
            ShowSelectedItem()
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lstNews_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNews.SelectedIndexChanged
        ShowSelectedItem()
    End Sub

    Private Sub ShowSelectedItem()
        Dim drv As DataRowView = TryCast(lstNews.SelectedItem, DataRowView)
        If drv Is Nothing Then
            wbNews.DocumentText = ""
            Exit Sub
        End If
        Dim str_HTML As String = drv("HTML").ToString
        If str_HTML.Trim = "" Then str_HTML = System.Web.HttpUtility.HtmlEncode(drv("ContentDescr").ToString)
        wbNews.DocumentText = "<html><body><h3>" & System.Web.HttpUtility.HtmlEncode(drv("ContentTitle").ToString) & "</h3>" & str_HTML & "</body></html>"
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If chkDoNotShowAgain.Checked Then
            Dim lst_IDs As New List(Of String)
            For Each str_ID As String In WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs.Split(","c)
                If str_ID.Trim <> "" Then lst_IDs.Add(str_ID.Trim)
            Next
            For Each dr As DataRow In mdt_NewsItems.Rows
                If Not lst_IDs.Contains(dr("ContentID").ToString) Then lst_IDs.Add(dr("ContentID").ToString)
            Next
            WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs = String.Join(",", lst_IDs)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub RecordError(ByVal ex As Exception)
        Dim ierr As New IG_Error
        ierr.ErrorDate = DateTime.Now.ToString
        ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
        ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        ierr.StackTrace = ex.StackTrace
        ierr.ErrorMessage = ex.Message
        If ex.InnerException IsNot Nothing Then ierr.InnerException = ex.InnerException.ToString
        ierr.FormName = Me.Name
        ierr.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
