' Lists the available HTML templates so the user can choose one. On first load a background worker
' fetches the list through WC_HTMLTemplateManager. The completion handler labels templates that
' have no type and binds a view sorted by type. Clicking a row's Select or Preview link copies
' that template's HTML into the HTML property, then sets the dialog's DialogResult to True and
' closes it.
Imports System.Windows
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports BeltaNo
Public Class ucHTMLTemplateBrowser
    Inherits WC_UserControl

#Region " Private Variables "

    ''' <summary>
    ''' Empty until a row's link is clicked. After that it holds the chosen template's HTML for the
    ''' caller.
    ''' </summary>
    Private mstr_HTMl As String = ""

#End Region

#Region " Public Properties "
    Public Property HTML As String
        Get
            Return mstr_HTMl
        End Get
        Set(value As String)
            mstr_HTMl = value
        End Set
    End Property
#End Region

#Region "event handlers"
    Private Sub Me_LoadedInitially(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Dim BW1 As New WC_WPFBackgroundWorker()
        AddHandler BW1.DoWork, AddressOf BW1_DoWork
        AddHandler BW1.RunWorkerCompleted, AddressOf BW1_Completed
        BW1.RunWorkerAsync()

    End Sub

    Private Sub BW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim lno_HTMLTemplateManager As New WC_HTMLTemplateManager()
        ' Runs off the UI thread. Any exception here reaches BW1_Completed as e.Error.
        e.Result = lno_HTMLTemplateManager.GetHTMLTemplatesList()
    End Sub

    Private Sub BW1_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Return
        End If
        Dim lif_HTMLTemplates As List(Of WC_HTMLTemplate) = CType(e.Result, List(Of WC_HTMLTemplate))
        For Each lno_HTMLTemplate As WC_HTMLTemplate In lif_HTMLTemplates
            ' Templates with a blank type get a readable label, which changes the objects
            ' themselves, so they sort together under one name.
            If lno_HTMLTemplate.HTMLTemplateType.Trim = "" Then lno_HTMLTemplate.HTMLTemplateType = "No Template Type"
        Next

        Dim CVS As New CollectionViewSource()
        Dim newsd As New System.ComponentModel.SortDescription()
        ' Type is the only sort key, applied in descending order.
        newsd.Direction = System.ComponentModel.ListSortDirection.Descending
        newsd.PropertyName = "HTMLTemplateType"

        CVS.SortDescriptions.Add(newsd)
        CVS.Source = lif_HTMLTemplates
        lstHTMLTemplates.ItemsSource = CVS.View

    End Sub

    Private Sub lnkSelect_Click(sender As Object, e As RoutedEventArgs)

        ' Each row's link button has that row's WC_HTMLTemplate as its DataContext.
        mstr_HTMl = CType(CType(sender, WC_LinkButton).DataContext, WC_HTMLTemplate).HTML
        DirectCast(Me.Parent, WC_DialogWindow).DialogResult = True
        DirectCast(Me.Parent, WC_DialogWindow).Close()

    End Sub

    Private Sub lnkPreview_Click(sender As Object, e As RoutedEventArgs)

        ' Preview does the same as Select here: it keeps the template's HTML and closes the dialog
        ' with DialogResult True.
        mstr_HTMl = CType(CType(sender, WC_LinkButton).DataContext, WC_HTMLTemplate).HTML
        DirectCast(Me.Parent, WC_DialogWindow).DialogResult = True
        DirectCast(Me.Parent, WC_DialogWindow).Close()

    End Sub
#End Region


End Class
