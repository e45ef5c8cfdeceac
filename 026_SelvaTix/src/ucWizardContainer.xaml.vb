' Hosts a multi-page wizard whose page flow lives in a WC_WizardViewModelBase set as the
' DataContext. When first loaded it checks that data context, moves to an override page or calls
' StartPage, and then fills in the title, header image and video help keyword. The Next, Back,
' Finish and summary Finish buttons each wrap a call to the view model or the current page between
' showing and stopping the status progress bar. Finish asks the user to confirm, then either moves
' to a summary page or closes the workspace tab.
Imports ElsaRo
Imports BeltaNo

Public Class ucWizardContainer
    Inherits WC_UserControl


#Region " Properties "
    Private mstr_Title As String = "Wizard Title"
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
        End Set
    End Property
    Private mobj_HeaderImage As System.Windows.Controls.Image = Nothing
    Public Property HeaderImage() As System.Windows.Controls.Image
        Get
            Return mobj_HeaderImage
        End Get
        Set(ByVal value As System.Windows.Controls.Image)
            mobj_HeaderImage = value
        End Set
    End Property

    Private mobj_HeaderImageSource As System.Windows.Media.ImageSource = Nothing
    Public Property HeaderImageSource() As System.Windows.Media.ImageSource
        Get
            Return mobj_HeaderImageSource
        End Get
        Set(ByVal value As System.Windows.Media.ImageSource)
            mobj_HeaderImageSource = value
        End Set
    End Property
    Private mstr_HeaderImageRelativeSourcePath As String = "" ' if this is set it should take a relative reference to a resource image such as "Resources/Images/client_32x32.png"
    Public Property HeaderImageRelativeSourcePath() As String
        Get
            Return mstr_HeaderImageRelativeSourcePath
        End Get
        Set(ByVal value As String)
            mstr_HeaderImageRelativeSourcePath = value
        End Set
    End Property
    ''' <summary>
    ''' Page index to open on when the wizard loads; only values above zero take effect, and zero or
    ''' less leaves the choice to StartPage.
    ''' </summary>
    Private mint_StartPageOverride As Integer = 0
    Public Property StartPageOverride() As Integer
        Get
            Return mint_StartPageOverride
        End Get
        Set(ByVal value As Integer)
            mint_StartPageOverride = value
        End Set
    End Property
#End Region

#Region " Constructors "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Runs on the base control's LoadedInitally event; both checks throw before any page is set,
    ''' so a missing or wrongly typed data context stops the wizard from starting.
    ''' </summary>
    Private Sub WizardContainerControl_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.LoadedInitally
        If Me.DataContext Is Nothing Then Throw New Exception("The Wizard data context must be set to a class inheriting from WC_WizardViewModelBase")
        If Not TypeOf Me.DataContext Is WC_WizardViewModelBase Then Throw New Exception("The Wizard page expects a datacontext of type WC_WizardViewModelBase")
        Dim objViewModel As WC_WizardViewModelBase = CType(Me.DataContext, WC_WizardViewModelBase)

        ' If a start page override is specified then start at the specified page
        If StartPageOverride > 0 Then
            ' Example: an override of 3 sets the view model's index to 3, then
            ' UpdateCurrentWizardPage refreshes the shown page from that index.
            objViewModel.WizardCurrentPageIndex = StartPageOverride
            objViewModel.UpdateCurrentWizardPage()
        Else
            objViewModel.StartPage()
        End If

        ' Update the properties on the wizard display
        lblWizardTitle.Content = Title
        ' If both HeaderImageSource and a non-blank relative path are set, the path is applied
        ' last to imgHeader and so decides the shown image.
        If Not HeaderImageSource Is Nothing Then imgHeader.Source = HeaderImageSource
        If Not HeaderImage Is Nothing Then imgHeader = HeaderImage
        If mstr_HeaderImageRelativeSourcePath.Trim <> "" Then imgHeader.Source = WC_WPFApplicationHelper.GetResourceImageFromRelativePath(mstr_HeaderImageRelativeSourcePath.Trim)

        'Set the Video Help for ucVideoHelp
        Me.ucVideoHelp.Keyword = objViewModel.VideoHelpKeyword
    End Sub

    ''' <summary>
    ''' The progress bar brackets the page change that the view model performs.
    ''' </summary>
    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnNextButton.Click
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        CType(Me.DataContext, WC_WizardViewModelBase).NextPage()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub BackButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnBackButton.Click
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        CType(Me.DataContext, WC_WizardViewModelBase).BackPage()
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    ''' <summary>
    ''' Nothing runs unless CanFinish is true and the user answers Yes; after FinishCommand the
    ''' information message is cleared, and a completion message appears only when it is not blank.
    ''' </summary>
    Private Sub FinishButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnFinish.Click
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Try
            Dim objViewModel As WC_WizardViewModelBase = CType(Me.DataContext, WC_WizardViewModelBase)
            If objViewModel.CanFinish Then
                If WC_WPFDisplayMessage.DisplayYesNoConfirmation(objViewModel.FinishCommandPreExecutionConfirmationMessage, Nothing) = System.Windows.MessageBoxResult.Yes Then
                    objViewModel.FinishCommand()
                    objViewModel.WizardInformationMessage = ""
                    If objViewModel.FinishCommandExecutedConfirmationMessage.Trim <> "" Then WC_WPFDisplayMessage.DisplayInformationMessage(objViewModel.FinishCommandExecutedConfirmationMessage, Nothing)
                    ' With a summary page the wizard moves on to it, where the summary Finish
                    ' button takes over; otherwise the whole workspace tab is closed.
                    If objViewModel.WizardHasSummaryPage Then
                        objViewModel.SummaryPage()
                    Else
                        WC_WPFApplicationHelper.RemoveWorkSpaceTab()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The bar is stopped here before the error message appears, and it is stopped again
            ' after the Try block.
            WC_WPFApplicationHelper.StopStatusProgressBar()
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub SummaryFinishButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSummaryFinish.Click
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        Try
            If CType(Me.DataContext, WC_WizardViewModelBase).SummaryCanFinish Then
                ' The summary finish action belongs to the page currently shown in WizardContent
                ' rather than to the view model, so the cast expects that content to be a
                ' WC_WizardPage.
                Dim wizardPage As WC_WizardPage = Me.WizardContent.Content
                wizardPage.SummaryFinishCommand()
            End If
        Catch ex As Exception
            WC_WPFApplicationHelper.StopStatusProgressBar()
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
#End Region

End Class
