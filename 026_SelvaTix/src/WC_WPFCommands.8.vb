Imports System.IO
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Belbenix
Imports BelreNo
Imports TeltaTia
Imports TeltaTia.QuickBooksOnline.Dto
Imports ElsaRo
Imports SyvaLio
Imports SyvaLio.Integration.Google
Imports BeltaNo
Imports WelviNo
Imports Belbenix_Server
Imports System.Windows.Forms

Partial Public Class WC_WPFCommands

    ''' <summary>
    ''' This is the key-up handler behind the function-key shortcuts. Plain keys open search or view
    ''' screens, and Ctrl versions create new records.
    ''' </summary>
    Public Shared Sub GlobalKeyUpShortCutKeyEventHandler(sender As Object, e As System.Windows.Input.KeyEventArgs)

        ' really annoying bug where hitting F2 (help menu in VS) 
        ' in either VS or the PELNOVEL application causes a 
        ' massive amount of white space to be placed at the top of the 
        ' user control on which the F2 was hit the 
        '
        '
        '           Me.e.Handled = True
        '
        ' is the solution
        '
        'https://social.microsoft.com/Forums/en-US/F02DD9A1-F18C-43CA-A553-9B66A291C356/children?tab=&prof=&page=&sort=&stat=

        Select Case e.KeyboardDevice.Modifiers

            ' Modifiers is compared for equality, so each branch needs exactly that set held.
            ' Shift+F2 or Ctrl+Alt+F2 match neither branch and only reach the Ctrl+Shift checks
            ' below.
            Case ModifierKeys.None

                Select Case e.Key


                    Case System.Windows.Input.Key.F8

                    Case System.Windows.Input.Key.F10

                    Case System.Windows.Input.Key.F1
                        WC_WPFCommands.Help_ViewSyvaTixHelp()
                    Case System.Windows.Input.Key.F2

                        WC_WPFCommands.Profile_FindProfiles()
                    Case System.Windows.Input.Key.F3

                        WC_WPFCommands.Contact_FindContacts()

                    Case System.Windows.Input.Key.F4

                        ' With the Core licence, F4 does nothing, though the key is still marked
                        ' handled below.
                        If Not WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore Then
                            WC_WPFCommands.Task_FindTask()
                        End If

                    Case System.Windows.Input.Key.F5

                        WC_WPFCommands.Event_FindEvents()

                    Case System.Windows.Input.Key.F6

                        WC_WPFCommands.Invoice_FindInvoices()
                    Case System.Windows.Input.Key.F7

                        WC_WPFCommands.Report_ViewCustomReport()

                    Case System.Windows.Input.Key.F9

                        WC_WPFCommands.AssociationInfo_ViewAssociationInfo()
                    ' WPF reports a plain F10 as Key.System, with the real key in SystemKey, so
                    ' this is the branch a plain F10 reaches.
                    Case System.Windows.Input.Key.System

                        WC_WPFCommands.Dashboard_ViewDashboard()
                    Case System.Windows.Input.Key.F11

                        WC_WPFCommands.Dashboard_ViewHomeDashboard()

                End Select

            Case ModifierKeys.Control

                Select Case e.Key
                    Case System.Windows.Input.Key.F2
                        WC_WPFCommands.Profile_NewProfile()
                    Case System.Windows.Input.Key.F3
                        WC_WPFCommands.Contact_NewContact()
                    Case System.Windows.Input.Key.F4
                        ' This is the same licence gate as plain F4.
                        If Not WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore Then
                            WC_WPFCommands.Task_NewTask(0)
                        End If
                    Case System.Windows.Input.Key.F5
                        WC_WPFCommands.Event_NewEvent()
                    Case System.Windows.Input.Key.F6
                        WC_WPFCommands.Invoice_NewInvoice()
                    ' A WPF key handler reaches into the WinForms profile browser here to clear
                    ' its search criteria.
                    Case System.Windows.Input.Key.C

                        ' just pull in a WinForms class - not the best!!!

                        For Each openForm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()

                            ' Only the form's Name is checked before the cast, so any form given
                            ' this Name must be a frmProfilesBrowser or CType throws. Every open
                            ' form with this Name is cleared, not just the active one.
                            If openForm.Name = "frmProfilesBrowser" Then

                                CType(openForm, frmProfilesBrowser).ClearAllSearchCriteria()

                            End If

                        Next

                    Case System.Windows.Input.Key.M

                        WC_WPFCommands.MemoryManagement_RunGarbageCollection()

                End Select

        End Select

        ' This runs after the Select and apart from it. Ctrl+Shift does not equal
        ' ModifierKeys.Control, so Ctrl+Shift+S never also enters the Control branch. The mask
        ' ignores Alt, so Ctrl+Alt+Shift+S also toggles scaling.
        If (e.Key = Key.S AndAlso (Keyboard.Modifiers And (ModifierKeys.Control Or ModifierKeys.Shift)) = (ModifierKeys.Control Or ModifierKeys.Shift)) Then

            WC_WPFCommands.Scaling_EnableOrDisableScaling()

        End If


        ' Same mask as the scaling check, so holding Alt with Ctrl+Shift+U still starts the
        ' update.
        If (e.Key = Key.U AndAlso (Keyboard.Modifiers And (ModifierKeys.Control Or ModifierKeys.Shift)) = (ModifierKeys.Control Or ModifierKeys.Shift)) Then

            WC_WPFCommands.Update_ApplicationFileUpdate()

        End If

        ' This is set on every key-up, mapped or not. Handlers further along the route that do not
        ' ask for handled events never see a key-up from an element using this handler.
        e.Handled = True
    End Sub

    Public Shared Sub Settings_ViewApplicationSettings()
        Dim objChild As New frmSettings
        objChild.TabControl1.SelectedTab = objChild.GetTabPageObject("Online Payments")

        ' This opens settings on the page found by the caption "Online Payments", so renaming that
        ' page means changing this string too.
        WC_WPFApplicationHelper.AddWorkspaceTab(objChild, False, "", "")
    End Sub


    Public Shared Sub Dialogs_ScrollableMessageOK(ByVal Subject As String, ByVal Message As String, ByVal WindowTitle As String)

        Dim objTempucMessage As New ucDialog_ScrollableMessage()

        objTempucMessage.ButtonType = ucDialog_ScrollableMessage.ucDialog_ScrollableMessageButtonType.OK

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message

        ' ShowDialog takes height before width, so this is 525 high and 600 wide. The result is
        ' discarded because OK is the only button.
        WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 525, 600, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Sub
    Public Shared Function Dialogs_ScrollableMessageYesNo(ByVal Subject As String, ByVal Message As String, ByVal WindowTitle As String) As Boolean

        Dim objTempucMessage As New ucDialog_ScrollableMessage

        objTempucMessage.ButtonType = ucDialog_ScrollableMessage.ucDialog_ScrollableMessageButtonType.YesNo

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message

        Return WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 525, 600, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Function

    ''' <summary>
    ''' No return type is declared, so this returns Object holding whatever ShowDialog returns. The
    ''' same holds for the Yes/No warning below.
    ''' </summary>
    Public Shared Function Dialogs_TextBlockMessageYesNoCancelWarning(ByVal Subject As String, ByVal Message As String, ByVal WindowTitle As String, Optional ByVal YesMessage As String = "", Optional ByVal NoMessage As String = "", Optional ByVal CancelMessage As String = "")
        Dim objTempucMessage As New ucDialog_TextBlockMessage

        objTempucMessage.ButtonType = ucDialog_TextBlockMessage.ucDialog_TextBlockMessageButtonType.YesNoCancel
        objTempucMessage.IconType = ucDialog_TextBlockMessage.ucDialog_TextBlockMessageIconType.WarningIcon

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message

        ' An empty text keeps the control's own caption for that button.
        If Not YesMessage = "" Then
            objTempucMessage.YesButtonContent = YesMessage
        End If

        If Not NoMessage = "" Then
            objTempucMessage.NoButtonContent = NoMessage
        End If

        If Not CancelMessage = "" Then
            objTempucMessage.CancelButtonContent = CancelMessage
        End If

        Return WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 150, 600, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Function

    Public Shared Function Dialogs_TextBlockMessageYesNoWarning(ByVal Subject As String, ByVal Message As String, ByVal WindowTitle As String, Optional ByVal YesMessage As String = "", Optional ByVal NoMessage As String = "")
        Dim objTempucMessage As New ucDialog_TextBlockMessage

        objTempucMessage.ButtonType = ucDialog_TextBlockMessage.ucDialog_TextBlockMessageButtonType.YesNo
        objTempucMessage.IconType = ucDialog_TextBlockMessage.ucDialog_TextBlockMessageIconType.WarningIcon

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message

        If Not YesMessage = "" Then
            objTempucMessage.YesButtonContent = YesMessage
        End If

        If Not NoMessage = "" Then
            objTempucMessage.NoButtonContent = NoMessage
        End If

        ' SizeToContent.Height lets the 150 starting height grow to fit the message. The
        ' Yes/No/Cancel version uses Manual and stays at 150.
        Return WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 150, 600, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Height)

    End Function

    Public Shared Sub Dialogs_ScrollableDataTableOK(ByVal Subject As String, ByVal Data As DataTable, ByVal WindowTitle As String, Optional Height As Integer = Nothing, Optional Width As Integer = Nothing, Optional ShowExports As Boolean = False)

        Dim objTempucMessage As New ucDialog_ScrollableDataTableMessage()

        objTempucMessage.ButtonType = ucDialog_ScrollableDataTableMessage.ucDialog_ScrollableNameValuesButtonType.OK

        objTempucMessage.Subject = Subject
        objTempucMessage.Data = Data

        ' Nothing for an Integer is 0, so omitting Height and passing 0 both give 525. Width falls
        ' back to 600 the same way.
        If Height = 0 Then
            Height = 525
        End If

        If Width = 0 Then
            Width = 600
        End If

        objTempucMessage.ShowExports = ShowExports

        WC_WPFApplicationHelper.ShowDialog(objTempucMessage, Height, Width, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Sub

    Public Shared Sub Dialogs_ScrollableNameValuesOK(ByVal Subject As String, ByVal NameValues As List(Of WelviNo.WC_NameValue), ByVal WindowTitle As String, ByVal NameColumnHeader As String, ByVal ValueColumnHeader As String, Optional Height As Integer = Nothing, Optional Width As Integer = Nothing)

        Dim objTempucMessage As New ucDialog_ScrollableNameValues

        objTempucMessage.ButtonType = ucDialog_ScrollableNameValues.ucDialog_ScrollableNameValuesButtonType.OK

        objTempucMessage.Subject = Subject
        objTempucMessage.NameValues = NameValues
        objTempucMessage.NameColumnHeader = NameColumnHeader
        objTempucMessage.ValueColumnHeader = ValueColumnHeader

        If Height = 0 Then
            Height = 525
        End If

        If Width = 0 Then
            Width = 600
        End If

        WC_WPFApplicationHelper.ShowDialog(objTempucMessage, Height, Width, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Sub

    Public Shared Function Dialogs_ScrollableNameValuesYesNo(ByVal Subject As String, ByVal NameValues As List(Of WelviNo.WC_NameValue), ByVal WindowTitle As String, ByVal NameColumnHeader As String, ByVal ValueColumnHeader As String) As Boolean

        Dim objTempucMessage As New ucDialog_ScrollableNameValues

        objTempucMessage.ButtonType = ucDialog_ScrollableNameValues.ucDialog_ScrollableNameValuesButtonType.YesNo

        objTempucMessage.Subject = Subject
        objTempucMessage.NameValues = NameValues
        objTempucMessage.NameColumnHeader = NameColumnHeader
        objTempucMessage.ValueColumnHeader = ValueColumnHeader

        Return WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 525, 600, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Function


    ''' <summary>
    ''' Displays a message and a drop down of possible responses to the message.  Intended to replace a MessageBox.Show
    ''' </summary>
    ''' <param name="Message">Message to display to the user</param>
    ''' <param name="WindowTitle">Window title of this dialog</param>
    ''' <param name="NameValues">Possible options for responses to provide to the user.  
    ''' **********NOTE - You MUST provide an item of object 0 in the Namevalue as the default value or the displayed drop down selection will not be correct and will instead (oddly) add the last item in this list back as the default and resize the combobox.   
    ''' If you set DefaultItemText then you don't need to add object 0 to your list of WelviNo.WC_NameValues.</param>
    ''' <param name="DefaultItemText">Normally not used, it automatically puts values at the top of your list of name values, but if you use this parameter, it will put "Select a response..." (or other text you define here) so that the user can react thoughtfully to the dialog and not accidentally respond.   
    ''' If you use it, then the returned value will be "No Response - but will be checked for first. If you don't use it, you can always check for int 0 and it will mean either item [0] was selected or no selection at all was made by the user (if a client issue, Belbenix Support has seen it two ways and cannot reproduce).</param>
    ''' <param name="YesButtonText">will show on the yes button.   Typically, the user selects the desired option in the comboboc AND clicks the yes button.</param>
    ''' <param name="NoButtonText">will show on the no button. NOte - if they2 only click the no button, the selected object from the drop down will not be returned.  If you need the first item in the list of possible responses returned, it MUST be done programatically in the dialog code</param>
    ''' <param name="sender">Normally not used so do not specify when calling this method</param>
    Public Shared Function Dialogs_DropDownMessage(ByVal Message As String, ByVal WindowTitle As String, ByVal NameValues As List(Of WelviNo.WC_NameValue), Optional DefaultItemText As String = Nothing, Optional IndentMessage1 As String = Nothing, Optional IndentMessage2 As String = Nothing, Optional ByVal YesButtonText As String = "Yes", Optional ByVal NoButtonText As String = "No", Optional ByVal sender As Object = Nothing,
                                                   Optional ByVal allowFreeInput As Boolean = False, Optional ByVal freeInputLabel As String = "", Optional ByVal freeInputText As String = "", Optional ByVal showCancelButton As Boolean = True, Optional width As Integer = 600, Optional height As Integer = 250) As WC_DropDownDialogResults
        ' sender only affects styling. When it is Nothing, the dialog keeps its default look.
        Dim objTempucMessage As New ucDialog_DropDownMessage

        'See if we need to modify the style of WC_DropDownDialogResults prior to showing the dialog.
        If sender IsNot Nothing Then ApplyParentStyling(sender, objTempucMessage)

        'This is needed to make sure that when the dialog launches, the item at index 0 is displayed in the drop down edit box.
        'Normally you add a key/value of object 0 to the list and use the first entry for your own statement ie. "Select a response".
        'You can either do that or you can use DefaultItemText like below to add a new item at index 0.
        If DefaultItemText IsNot Nothing Then
            ' A new list is built, so the caller's list is left unchanged. The inserted entry has
            ' a Nothing value. An empty string is not Nothing and still inserts a blank first
            ' entry.
            Dim newNameValues As New List(Of WelviNo.WC_NameValue)
            newNameValues.Add(New WelviNo.WC_NameValue(DefaultItemText, Nothing))
            newNameValues.AddRange(NameValues)
            NameValues = newNameValues
        End If

        objTempucMessage.NameValues = NameValues
        objTempucMessage.YesText = YesButtonText
        objTempucMessage.NoText = NoButtonText
        objTempucMessage.Message = Message
        objTempucMessage.IndentMessage1 = IndentMessage1
        objTempucMessage.IndentMessage2 = IndentMessage2
        ' On an empty list with no DefaultItemText, NameValues(0) throws
        ' ArgumentOutOfRangeException. Whichever entry comes first is preselected.
        objTempucMessage.SelectedValue = NameValues(0)
        objTempucMessage.AllowFreeInput = allowFreeInput
        objTempucMessage.FreeInputLabel = freeInputLabel
        objTempucMessage.FreeInputText = freeInputText


        WC_WPFApplicationHelper.ShowDialog(objTempucMessage, height, width, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

        Dim dialogResult As New WC_DropDownDialogResults()
        ' The result is stored as the name text of Result, so callers compare it with a string,
        ' not an enum value.
        dialogResult.DialogResult = objTempucMessage.Result.ToString()
        dialogResult.SelectedValue = objTempucMessage.SelectedValue.Value
        dialogResult.FreeInputValue = objTempucMessage.FreeInputText
        Return dialogResult
    End Function

    Public Shared Sub Dialogs_WebBrowserMessageOK(ByVal Subject As String, ByVal Message As String, ByVal WindowTitle As String, Optional Height As Integer = Nothing, Optional Width As Integer = Nothing, Optional ByVal BottomShortMessage As String = "", Optional ByVal OwnerWindow As System.Windows.Window = Nothing)

        Dim objTempucMessage As New ucDialog_WebBrowserMessage

        objTempucMessage.ButtonType = ucDialog_WebBrowserMessage.ucDialog_WebBrowserMessageButtonType.OK

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message
        objTempucMessage.BottomShortMessage = BottomShortMessage

        If Height = 0 Then
            Height = 525
        End If

        If Width = 0 Then
            Width = 600
        End If

        WC_WPFApplicationHelper.ShowDialog(objTempucMessage, Height, Width, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, OwnerWindow, System.Windows.SizeToContent.Manual)

    End Sub

    Public Shared Function Dialogs_Timed(ByVal Subject As String, ByVal Message As String, ByVal Time As Double, ByVal WindowTitle As String) As Boolean

        Dim objTempucMessage As New ucDialog_TimedMessage()

        objTempucMessage.Subject = Subject
        objTempucMessage.Message = Message
        objTempucMessage.TimeInterval = Time

        ' The window is 100 high and 200 wide. Time goes to the control unchanged.
        Return WC_WPFApplicationHelper.ShowDialog(objTempucMessage, 100, 200, WindowTitle, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

    End Function

    Public Shared Sub Dialogs_DownloadInstallerFileFromURLAndLaunchInQuietModeAfterDownloadAndWaitForExit(FileURL As String, Title As String, InfoText As String, DownloadButtonText As String, LaunchingFileInfoText As String)

        Dim fileDowload As New ucFileDownload
        Dim fileDonwloadViewModel As New WC_FileDownloadViewModel

        fileDonwloadViewModel.Title = Title
        fileDonwloadViewModel.InfoText = InfoText
        fileDonwloadViewModel.LaunchingFileInfoText = LaunchingFileInfoText
        fileDonwloadViewModel.DownloadCommandText = DownloadButtonText

        ' GetTempPath ends with a directory separator, so plain concatenation gives a valid path.
        ' Every call saves under this one file name whatever FileURL is, so successive downloads
        ' share one path.
        Dim localPath As String = Path.GetTempPath() & WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName

        fileDonwloadViewModel.RemoteFileURL = FileURL
        fileDonwloadViewModel.LocalFilePath = localPath
        fileDonwloadViewModel.LaunchAfterDownload = True
        fileDonwloadViewModel.LaunchInstallerFileInQuietMode = True
        fileDonwloadViewModel.WaitForLaunchedFileToExit = True
        fileDonwloadViewModel.EnableWindowClose = False

        fileDowload.DataContext = fileDonwloadViewModel

        Dim myWindow As New WC_DialogWindowNoBorder()
        myWindow.Height = 350
        myWindow.Width = 600
        myWindow.Content = fileDowload
        ' ShowDialog blocks the caller until this window closes.
        myWindow.ShowDialog()
    End Sub
    ''' <summary>
    ''' This is the same download and quiet install as the method above, with the application closed
    ''' when it completes.
    ''' </summary>
    Public Shared Sub Dialogs_DownloadInstallerFileFromURLLaunchInQuietModeAfterDownloadWaitForExitAndCloseApplicationWhenComplete(FileURL As String, Title As String, InfoText As String, DownloadButtonText As String, LaunchingFileInfoText As String)

        Dim fileDowload As New ucFileDownload
        Dim fileDonwloadViewModel As New WC_FileDownloadViewModel

        fileDonwloadViewModel.Title = Title
        fileDonwloadViewModel.InfoText = InfoText
        fileDonwloadViewModel.LaunchingFileInfoText = LaunchingFileInfoText
        fileDonwloadViewModel.DownloadCommandText = DownloadButtonText

        Dim localPath As String = Path.GetTempPath() & WC_EnvironmentHelper.GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName

        fileDonwloadViewModel.RemoteFileURL = FileURL
        fileDonwloadViewModel.LocalFilePath = localPath
        fileDonwloadViewModel.LaunchAfterDownload = True
        fileDonwloadViewModel.LaunchInstallerFileInQuietMode = True
        fileDonwloadViewModel.WaitForLaunchedFileToExit = True
        fileDonwloadViewModel.EnableWindowClose = False
        ' This is the only setting that differs from the method above, and the rest must be kept
        ' in step with it.
        fileDonwloadViewModel.CloseApplicationOnCompletetion = True

        fileDowload.DataContext = fileDonwloadViewModel

        Dim myWindow As New WC_DialogWindowNoBorder()
        myWindow.Height = 350
        myWindow.Width = 600
        myWindow.Content = fileDowload
        myWindow.ShowDialog()
    End Sub
    ''' <summary>
    ''' This is the Thoughtful Confirmation Dialog Window -  Use it when you need to confirm an action in a user thoughtful way.
    ''' </summary>
    ''' <remarks>  will be blue in look for Client Portal made for Client Portal deletes, but you can style it for WinForms as well like below</remarks>
    ''' <example> 
    ''' ' If I wanted to make it red for a delete confirmation, I would set the background color as per below:
    ''' 	Dim dialog As New ucDialog_ThoughtfulConfirmation
    '''
    '''	dialog.FontFamily = New System.Windows.Media.FontFamily(ct.Font.FontFamily.Name)
    '''	dialog.FontSize = ct.Font.SizeInPoints * 1.33
    '''	dialog.Background = ct.BackColor
    '''
    '''</example>
    Public Shared Function Dialogs_ThoughtfulConfirmationDialog(ByVal Message As String, ByVal ConfirmationMessage As String, ByVal ConfirmationText As String, ByVal sender As Object) As Boolean
        Dim dialog As New ucDialog_ThoughtfulConfirmation()
        dialog.ConfirmationMessage = ConfirmationMessage
        dialog.ConfirmationText = ConfirmationText
        dialog.Message = Message
        ' The main window owns the dialog, which keeps the dialog above that window while it is
        ' shown.
        dialog.Owner = System.Windows.Application.Current.MainWindow

        ' some internal way to present that the call is coming from a parent (like Task status on task DB or some one needs style something around it.
        ' Most cases forward just need to color the background on the sender object.
        If TypeOf sender Is Form Then
            Dim ct As Form = CType(sender, Form)
            dialog.FontFamily = New System.Windows.Media.FontFamily(ct.Font.FontFamily.Name)
            ' WinForms fonts are sized in points and WPF in 1/96-inch units, so points are
            ' multiplied by 96/72, about 1.33. For example, a 9 pt form font becomes about 12.
            dialog.FontSize = ct.Font.SizeInPoints * 1.33
            'temporary restore the coloring from rollout until we get the style moved out of window big code
            dialog.Background = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(CType(ct.BackColor, System.Drawing.Color).A, CType(ct.BackColor, System.Drawing.Color).R, CType(ct.BackColor, System.Drawing.Color).G, CType(ct.BackColor, System.Drawing.Color).B))
        End If

        Return dialog.ShowDialog()
    End Function

    Public Shared Sub Message_BelbeNixInvoiceMessageDisplay()

        'Check to see if the client has any invoice messages to display - if they dont don't bother popping up the invoice message user control
        Dim objPELNOVELMessage As New IG_WelraNoUtilities
        Dim objChild As frmPELNOVELDialog

        ' The dialog is only created when the client has invoice messages. Clients without any see
        ' nothing.
        If objPELNOVELMessage.ClientHasInvoiceMessages = True Then

            objChild = New frmPELNOVELDialog

            objChild.ShowDialog()

        End If

    End Sub


    Public Shared Sub Users_ManageUsers()

        Dim objChild As New frmUsers

        WC_WPFApplicationHelper.AddWorkspaceTab(objChild, False, "", "")


    End Sub
#Region "SocialMedia"
    Public Shared Sub SocialMedia_SocialMediaTypes()
        Dim myUserControl As New ucSocialMediaTypeBasic
        Dim viewModel As New WC_SocialMediaTypeViewModel()

        myUserControl.DataContext = viewModel
        WC_WPFApplicationHelper.AddWorkspaceTab(myUserControl, viewModel.Title, "", True, True)
    End Sub

    Public Shared Sub SocialMedia_SocialMediaSettings()
        Dim myUserControl As New ucSocilaMediaSettings()
        Dim viewModel As New WC_SocialMediaSettingsViewModel

        myUserControl.DataContext = viewModel
        WC_WPFApplicationHelper.AddWorkspaceTab(myUserControl, viewModel.Title, "", True, True)
    End Sub


    Public Shared Sub SocialMedia_PostNewsArticleIfNecessary(ByVal ArticleID As Integer)

        'Check to see if we need to post this news article to social media
        Dim oSocialSettingHelper As New WC_SocialMediaSettingsManager()

        ' Nothing is posted unless news posting is required. With prompting on, the user chooses
        ' in the dialog. Otherwise Twitter and Facebook are checked separately, so an article can
        ' go to both, one or neither.
        If oSocialSettingHelper.PostingIsRequireForNewsArticles Then

            'Prompt user if we have prompting for Twitter and/or Facebook 
            If oSocialSettingHelper.PromptingIsRequiredForTwitterOrFacebook Then

                ' This block and the auto-post branch match the new-member flow's structure. Keep
                ' the setting names per content type distinct.
                Dim myUserControl As New ucSocialMediaPostingDialog()

                Dim viewModel As New WC_SocialMediaPostingDialogViewModel(WC_SocialMediaPostingDialogViewModel.SocialMediaPostingTypeEnum.NewsArticlePost)
                viewModel.ArticleID = ArticleID

                myUserControl.DataContext = viewModel

                WC_WPFApplicationHelper.ShowDialog(myUserControl, 525, 600, viewModel.Title, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

            Else

                'No need to prompt ... we just auto post to social media channels.
                Dim socialManager As New WC_SocialMediaIntegrationManager


                If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNews) Then

                    socialManager.PostNewsArticleToTwitter(ArticleID)

                End If

                If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNews) Then

                    socialManager.PostNewsArticleToFacebook(ArticleID)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' This posts a new member, first offering to create a listing if there is none. Nothing
    ''' happens unless member posting is required.
    ''' </summary>
    Public Shared Sub SocialMedia_PostNewMemberIfNecessary(ByVal ProfileID As Integer)

        'Check to see if we need to post this new member to social media
        Dim oSocialSettingHelper As New WC_SocialMediaSettingsManager()

        If oSocialSettingHelper.PostingIsRequireForNewMembers Then

            'We cannot post member data to social accounts (fb page, twitter account) unless they have an active listing
            If WC_ListingManager.GetProfileDefaultListingID(ProfileID) = 0 Then

                'Ask the user if they want to create an active listing right now
                'this is a thinly veiled guilt trip way of getting sales for SyvaTixOnline
                'if your client is not on EVRATOR then their clients would have to be forced to manually access their EVRATOR Client Portal to get an active listing created

                If MessageBox.Show("You cannot post a new member to your social media account(s) unless the member has an active listing.  Would you like to create an active listing now?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    'Show the listing dialog
                    WC_WPFCommands.Listing_NewListing(ProfileID, True)

                    'If the user successfully created an active listing, continue with the posting process
                    If WC_ListingManager.GetProfileDefaultListingID(ProfileID) <> 0 Then

                        'Prompt user if we have prompting for Twitter and/or Facebook 
                        If oSocialSettingHelper.PromptingIsRequiredForTwitterOrFacebook Then

                            Dim myUserControl As New ucSocialMediaPostingDialog()

                            Dim viewModel As New WC_SocialMediaPostingDialogViewModel(WC_SocialMediaPostingDialogViewModel.SocialMediaPostingTypeEnum.NewMemberPost)
                            viewModel.ProfileID = ProfileID

                            myUserControl.DataContext = viewModel

                            WC_WPFApplicationHelper.ShowDialog(myUserControl, 525, 600, viewModel.Title, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

                        Else

                            'No need to prompt ... we just auto post to social media channels.
                            Dim socialManager As New WC_SocialMediaIntegrationManager

                            If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers) Then
                                socialManager.PostNewMemberToTwitter(ProfileID)
                            End If

                            If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers) Then
                                socialManager.PostNewMemberToFacebook(ProfileID)
                            End If

                        End If

                    End If

                End If

            Else

                'Prompt user if we have prompting for Twitter and/or Facebook 
                If oSocialSettingHelper.PromptingIsRequiredForTwitterOrFacebook Then

                    Dim myUserControl As New ucSocialMediaPostingDialog()

                    Dim viewModel As New WC_SocialMediaPostingDialogViewModel(WC_SocialMediaPostingDialogViewModel.SocialMediaPostingTypeEnum.NewMemberPost)
                    viewModel.ProfileID = ProfileID

                    myUserControl.DataContext = viewModel

                    WC_WPFApplicationHelper.ShowDialog(myUserControl, 525, 600, viewModel.Title, 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

                Else

                    'No need to prompt ... we just auto post to social media channels.
                    Dim socialManager As New WC_SocialMediaIntegrationManager

                    If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers) Then
                        socialManager.PostNewMemberToTwitter(ProfileID)
                    End If

                    If oSocialSettingHelper.GetSocialMediaSettingValue(WelviNo.WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers) Then
                        socialManager.PostNewMemberToFacebook(ProfileID)
                    End If

                End If

            End If

        End If

    End Sub

    Public Shared Sub SocialMedia_PostOrganizationalEventIfNecessary(ByVal EventID As Integer)

    End Sub


    Public Shared Sub SocialMedia_PostCommunityEventIfNecessary(ByVal EventID As Integer)

    End Sub
#End Region

#Region "Excel Import"
    Public Shared Sub Excel_ImportTool()
        'Create view model and give to ucExcelImport and put it in a tab
        Dim viewModel As New WC_ExcelImportViewModel
        Dim userControl As New ucExcelImport()

        userControl.DataContext = viewModel
        WC_WPFApplicationHelper.AddWorkspaceTab(userControl, "Excel Data Import", "", False, True)
    End Sub
#End Region

#Region "Google Location Services"
    ''' <summary>Saves the latitude and longitude values to the Profile Listings that are member
    ''' of the specified Profile ID/''' </summary>
    ''' <param name="Latitude">The latitude coordinate to be saved</param>
    ''' <param name="Longitude">The longitude coordinate to be saved</param>
    ''' <param name="ProfileID">The ID of the profile</param>
    ''' <param name="OverwriteExistingValues">If True, overwrite existing coordinates. If False, only save if at least one of the specified coordinates is zero.</param>
    Public Shared Sub GeoLocationManager_SaveGeoCoordinatesToProfileListings(ByVal Latitude As String, ByVal Longitude As String, ByVal ProfileID As Integer, ByVal OverwriteExistingValues As Boolean)
        Dim geoLocationManager As New WC_GeoLocationManager
        Dim googleClient As New GoogleClient
        ' The geocoding key is set before any call that goes through the manager. The formatting
        ' and CSV-parsing wrappers below set no key.
        geoLocationManager.Key = googleClient.GetGeocodingApiKey()
        geoLocationManager.SaveGeoCoordinatesToProfileListings(Latitude, Longitude, ProfileID, OverwriteExistingValues)
    End Sub

    ''' <summary>
    ''' Unlike the other members, these geolocation wrappers are instance members, so a
    ''' WC_WPFCommands object is needed to call them. The fifth argument is always an empty string.
    ''' </summary>
    Public Function GeoLocationManager_GetAddressFormattedForGoogleMapsAPI(ByVal Address As String, ByVal City As String, ByVal State As String, ByVal Zip As String) As String
        Dim oGeoLocationManager As New WC_GeoLocationManager()

        Return oGeoLocationManager.GetAddressFormattedForGoogleMapsAPI(Address, City, State, Zip, "")

    End Function

    Public Function GeoLocationManager_GetLatLongCSVFromAddress(ByVal AddressToGeoCode As String) As String
        Dim oGeoLocationManager As New WC_GeoLocationManager()
        Dim googleClient As New GoogleClient
        oGeoLocationManager.Key = googleClient.GetGeocodingApiKey()
        Return oGeoLocationManager.GetLatLongCSVFromAddress(AddressToGeoCode)

    End Function

    Public Function GeoLocationManager_GetLatitudeFromLatLongCSV(ByVal strLatLong As String) As String
        Dim oGeoLocationManager As New WC_GeoLocationManager()

        Return oGeoLocationManager.GetLatitudeFromLatLongCSV(strLatLong)

    End Function

    Public Function GeoLocationManager_GetLongitudeFromLatLongCSV(ByVal strLatLong As String) As String
        Dim oGeoLocationManager As New WC_GeoLocationManager()

        Return oGeoLocationManager.GetLongitudeFromLatLongCSV(strLatLong)

    End Function

#End Region

#Region "Certification"

    Public Shared Sub Certification_CertificationTypes()

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab(New WC_SystemURLManager().GetWCPagesV12FolderPath_Secure & "/WebClient/admin/certification/certificationtype.aspx", "Certification Types", False, True)

    End Sub

    Public Shared Sub Certification_CertificationActivitySources()

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab(New WC_SystemURLManager().GetWCPagesV12FolderPath_Secure & "/WebClient/admin/certification/certificationactivitysource.aspx", "Certification Activity Sources", False, True)

    End Sub

#End Region

#Region "QuickBooks"

    ''' <summary>
    ''' CallbackUrl has no declared type, so it is Object. The default is passed on whenever callers
    ''' omit it.
    ''' </summary>
    Public Shared Function DoQuickBooksOnlineAuthorizationWithEmbededBrowser(Optional CallbackUrl = "http://www.something.com/") As QboToken
        Return WC_QuickBooksOnlineHelper.DoQuickBooksOnlineAuthorizationWithEmbededBrowser(CallbackUrl)
    End Function

    Public Shared Function RenewOrAuthorizeQuickBooksOnlineIfNeccessary(accountingPackageId As Object) As Boolean
        Return WC_QuickBooksOnlineHelper.RenewOrAuthorizeQuickBooksOnlineIfNeccessary(accountingPackageId)
    End Function

#End Region

    Public Shared Sub MembershipLevel_OpenMembershipLevelManagement()

        ' When the check fails, nothing is shown to the user.
        If MembershipLevel_CanAccessMembershipLevelManagement() Then

            ' The token is built from the signed-in user's stored name, password, user number and
            ' catalogue. It is placed in the query string of the page opened below.
            Dim token = New WC_LogonManager().CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)

            Dim webClientUrl = New WC_SystemURLManager().GetWCPagesV12FolderPath_Secure()

            WebBrowsing_ViewWebPageInDefaultBrowser(String.Format("{0}/WebClient/admin/membership/level/management.aspx?token={1}", webClientUrl, token))

        End If

    End Sub

    ''' <summary>
    ''' This requires the licence plus Delete access on both MemberCollectionManagementPages and
    ''' OtherProfileManagement. The test is equality, so any other access level fails. No return
    ''' type is declared, so the Boolean comes back as Object.
    ''' </summary>
    Public Shared Function MembershipLevel_CanAccessMembershipLevelManagement()
        ' You have to have the product for membership levels and you have to have either permission to set your own membership 
        ' level or others.  We do not yet check which one so if you have add permissions you can see the page and if you cannot add but can
        ' edit, it checks inside to deny you adding a new one.

        Return WC_WindowsFormApplication.GetProductLicenseManager().HasMembershipLevelManagement AndAlso WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.MemberCollectionManagementPages, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess AndAlso
                                                                     WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.OtherProfileManagement, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess

    End Function

    Public Shared Function MembershipLevel_CanMassAssignMembershipLevelToProfiles() As Boolean

        ' Besides the licence, only Delete access on Listings passes.
        Return WC_WindowsFormApplication.GetProductLicenseManager().HasMembershipLevelManagement AndAlso WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.ProfileListings_Tab, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess

    End Function

    ''' <summary>Show benefits list for profile</summary>
    Public Shared Function Benefit_Management(ByVal profileId As Integer)
        ' This is declared as a Function with no Return, so it returns Nothing and callers use it
        ' only for its effect. For example, a profile ID of 42 opens "benefits/profile/42".
        WebBrowsing_ViewWebPageInBackOfficeSpaApp("benefits/profile/" + profileId.ToString)
    End Function

    ''' <summary>
    ''' Like Benefit_Management, this returns Nothing.
    ''' </summary>
    Public Shared Function Benefit_OpenBenefitManagement()
        WebBrowsing_ViewWebPageInBackOfficeSpaApp("benefits/management")
    End Function

    Public Shared Sub CydeLix_FederatedPartnershipConfig()
        ' The plain text is CustomerID|UserNum|today's short date, so customer 17 and user 5 start
        ' as "17|5|" followed by the date. Only "/" in the date becomes "_", and the date format
        ' follows the machine's culture, so separators such as "." or "-" pass through unchanged.
        ' The whole string is encrypted and encoded before it joins the URL.
        Dim pelnovelCode = BelreNo.WC_EncryptionStrongManager.EncryptAndEncodeForUrl(WC_ApplicationManager.ApplicationInstance.CustomerID.ToString() + "|" + WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString() + "|" + Date.Today.ToShortDateString().Replace("/", "_"))
        Dim url As String = "https://www.membersync.example/SyncApp.html" + "?wlicode=" + pelnovelCode
        WebBrowsing_ViewWebPageInDefaultBrowser(url)
    End Sub

End Class
