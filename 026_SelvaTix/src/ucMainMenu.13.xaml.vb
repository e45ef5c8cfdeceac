' These handlers respond to clicks on menu items of the main menu user control, across report,
' communication, web and statistics areas. Most of them build a dialog, show it modally so the
' handler waits until the user closes it, and then clear the local variable. Several pass the
' click's sender and arguments straight on to a handler on gfrmMain, so both entry points run the
' same code. Two handlers continue only when the dialog reports a true result. The shared inputs
' are LanguageCode and gfrmMain, which several handlers read and none assign.
Imports System.Windows
Imports ElsaRo
Imports BeltaNo
Imports SelvaTix.Utility
Imports WelviNo
Imports Belbenix_Server
Imports TeltaTia

Partial Public Class ucMainMenu
    Inherits WC_UserControl

#Region "Controls"

#Region "File Tab - Data Dictionary"

#Region "Properties"

#End Region

#End Region

#Region "File Tab - Reports"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the content metadata dialog for reports in download mode. The upload handler below
    ''' builds the same dialog class and differs only in the action-mode argument, so behavior that
    ''' both need belongs in that dialog rather than here.
    ''' </summary>
    Private Sub DownloadLatestReportsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuDownloadLatestReportsToolStripMenuItem.Click

        Dim UploadContentForm As New frmContentMetaData(WC_frmContentMetaData.enumContentType.Reports, WC_frmContentMetaData.enumActionMode.Download)

        ' ShowDialog blocks this handler until the dialog closes, so the line after it runs only
        ' once the user has finished with the dialog.
        UploadContentForm.ShowDialog()
        UploadContentForm = Nothing

    End Sub


#End Region

#End Region

#Region "File Tab - Custom Report"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the same content metadata dialog as the download handler, still for reports, but with
    ''' the Upload action mode.
    ''' </summary>
    Private Sub UploadCustomReportToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuUploadCustomReportToolStripMenuItem.Click

        Dim UploadContentForm As New frmContentMetaData(WC_frmContentMetaData.enumContentType.Reports, WC_frmContentMetaData.enumActionMode.Upload)

        UploadContentForm.ShowDialog()
        UploadContentForm = Nothing

    End Sub

#End Region

#End Region

#Region "File Tab - Reports Help"

#Region "Properties"

#End Region

#Region "Events"

#End Region

#End Region

#End Region

#Region "Communications Tab - Newsletter"

#Region "Properties"

#End Region

#Region "Events"

#End Region

#End Region

#Region "Communications Tab - BelbeNix Messenger"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Shows the communication dialog modally. No arguments are passed, so the dialog must obtain
    ''' whatever context it needs by itself.
    ''' </summary>
    Private Sub BelbeNixMessengerToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuBelbeNixMessengerToolStripMenuItem.Click

        Dim CommunicationForm As New cCommunication()

        CommunicationForm.ShowDialog()
        CommunicationForm = Nothing

    End Sub

#End Region

#End Region

#Region "Communications Tab - Mass Communication"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the email communication parameters dialog with False. The web email handler below is
    ''' the same code except that it passes True, so that flag is the only thing that separates the
    ''' two menu items.
    ''' </summary>
    Private Sub SendMassCommunicationToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSendMassCommunicationToolStripMenuItem.Click
        Try
            Dim EmailCommunicationParametersForm As New frmEmailCommunicationParameters(False)

            ' The body runs only when ShowDialog reports a true result. Cancelling the dialog or
            ' closing it any other way skips reading the communication object.
            If EmailCommunicationParametersForm.ShowDialog() Then

                Dim CommunicationDTO As Common.CommunicationDTO = EmailCommunicationParametersForm.CommunicationDTO

            End If

        Catch ex As Exception
        End Try

    End Sub


#End Region

#End Region

#Region "Communications Tab - Send Email From Web"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Twin of the mass communication handler. The one difference is the True argument to the
    ''' parameters dialog.
    ''' </summary>
    Private Sub mnuSendEmailFromWebMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSendEmailFromWebMenuItem.Click

        Try
            Dim EmailCommunicationParametersForm As Forms.frmEmailCommunicationParameters = New Forms.frmEmailCommunicationParameters(True)
            If EmailCommunicationParametersForm.ShowDialog() Then

                Dim CommunicationDTO As Common.CommunicationDTO = EmailCommunicationParametersForm.CommunicationDTO

            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

#End Region

#Region "Communications Tab - Newsletter Statistics"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Forwards the click, with its original sender and arguments, to gfrmMain's communication
    ''' statistics handler. That keeps the menu item and that handler on a single code path.
    ''' </summary>
    Private Sub MessageStatusToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuMessageStatusToolStripMenuItem.Click

        gfrmMain.CommunicationStatisticsToolStripButton_Click(sender, e)

    End Sub


#End Region

#End Region

#Region "Communications Tab - MailChimp Synchronization"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Shows the mailing-list synchronization dialog modally with no arguments, then drops the
    ''' reference.
    ''' </summary>
    Private Sub mnuMailChimpSync_Click(sender As Object, e As RoutedEventArgs) Handles mnuMailChimpSync.Click

        Dim formMailChimpSync As New frmMailchimp

        formMailChimpSync.ShowDialog()
        formMailChimpSync = Nothing

    End Sub

#End Region

#End Region

#Region "Communications Tab - Constant Contact Synchronization"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Shows the contact synchronization dialog modally, in the same pattern as the handler above.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As RoutedEventArgs) Handles mnuToolStripMenuItem6.Click

        Dim formCCSync As New frmCCSync

        formCCSync.ShowDialog()
        formCCSync = Nothing

    End Sub


#End Region

#End Region

#Region "Communications Tab - Email This Contact"

#Region "Properties"

#End Region

#End Region

#Region "Communications Tab - ExactTarget"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the messaging dialog scoped to the Contact mass-communication module. Passing a
    ''' different enumMassCommunicationModule value would point the same dialog at another module.
    ''' </summary>
    Private Sub ExactTargetToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuExactTargetToolStripMenuItem.Click
        Dim formExactTarget As New frmExactTarget(Common_DataStructures.enumMassCommunicationModule.Contact)

        formExactTarget.ShowDialog()
        formExactTarget = Nothing
    End Sub

#End Region

#End Region

#Region "Communications Tab - ExactTarget - Separator"

#Region "Properties"

#End Region

#End Region

#Region "Communications Tab - Send Fax"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the fax parameters dialog first, as a gate in front of the mass fax step.
    ''' </summary>
    Private Sub SendFaxToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSendFaxToolStripMenuItem.Click

        Dim faxParametersForm As New frmFaxParameters()
        ' The fax dialog's own values are not handed over. Only when it returns True does the
        ' original click go on to gfrmMain's mass fax handler, which receives the same sender and
        ' arguments.
        If faxParametersForm.ShowDialog() = True Then

            gfrmMain.MassFaxCommunicationToolStripButton_Click(sender, e)

        End If

        faxParametersForm = Nothing

    End Sub

#End Region

#End Region

#Region "Communications Tab - Fax Activity Log"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Forwards the click to gfrmMain's fax statistics handler, so this menu item does exactly what
    ''' that handler does.
    ''' </summary>
    Private Sub FaxStatusToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuFaxStatusToolStripMenuItem.Click

        gfrmMain.FaxStatisticsToolStripButton_Click(sender, e)

    End Sub

#End Region

#End Region

#Region "Communications Tab - Fax Activity Log Separator"

#Region "Properties"

#End Region

#End Region

#Region "Web Tab"

#Region "Properties"

#End Region

#End Region

#Region "Web Tab - Integrating Web Components"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the integration help form for the directory web components type, converted with
    ''' ParseEnum before it is passed in.
    ''' </summary>
    Private Sub IntegratingWebComponentsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuIntegratingWebComponentsToolStripMenuItem.Click

        Dim htmlHelpForm As New Forms.frmHTML_IntegrationHelp(Common.Web_Component_Types.DirectoryWebComponents.ParseEnum())
        htmlHelpForm.ShowDialog()

    End Sub

#End Region

#End Region

#Region "Web Tab - Browse Directory Web Components"

#Region "Properties"

#End Region

#End Region

#Region "Web Tab - Directory Web Components - Member Listing (Generic)"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Builds a membership table for the generic member listing preview and opens the preview with
    ''' the first membership preselected. If there are no memberships, it shows an information
    ''' message instead.
    ''' </summary>
    Private Sub MemberListingGenericToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuMemberListingGenericToolStripMenuItem.Click

        Try
            Dim componentCode As String = Common.Web_Component_Types.DirectoryWebComponents.GenericMemberListing.ParseEnum()

            ' Starts with an empty two-column table. If the server returns a data set with no
            ' tables, this empty table is what reaches the row check below, which then takes the
            ' message branch.
            Dim table As New DataTable()
            table.Columns.Add(conMemberships.MembershipID, GetType(Int32))
            table.Columns.Add(conMembership.Membership_Name, GetType(String))

            ' Memberships are requested for the current LanguageCode.
            Dim membershipDS As DataSet = Server.ObjectDatabase.GetMemberships(LanguageCode)

            If membershipDS.Tables.Count > 0 Then
                ' Replaces the placeholder with the structure that GetTableStructure derives from
                ' the first returned table. If that call returns Nothing, the Nothing check below
                ' sends control to the message branch.
                table = Utility.Utilities.GetTableStructure(membershipDS.Tables(0))
            End If
            If table IsNot Nothing AndAlso table.Rows.Count > 0 Then

                ' The initial filter is the first row's first column, converted to String. For
                ' example, a first row whose first cell is 7 gives a FilterValue of "7". The
                ' table's row order therefore decides which membership is shown first.
                Dim FilterValue As String = table.Rows(0)(0)
                ' The preview form receives the component code, the starting filter, the whole
                ' membership table and the full-featured component type.
                Dim DisplayWebBrowserForm As New Forms.frmDirectoryWebComponentGeneric(componentCode, FilterValue, table,
                                                                                           Common.Web_Component_Types.ComponentType.FullFeatured.ParseEnum())

                DisplayWebBrowserForm.ShowDialog()
                DisplayWebBrowserForm = Nothing

            Else

                ' Reached when the table is Nothing or has zero rows. Both texts come from keyed
                ' lookups, and the title has " -er1" appended to it.
                MessageBox.Show(mdlLanguage.GetMessageFromXMLDoc("SelectMembershiptoDisplay", "Please select a membership to display."),
                                mdlLanguage.GetMessageFromXMLDoc("ApplicationTitle", "BelbeNix") + " -er1",
                                MessageBoxButton.OK, MessageBoxImage.Information)

            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

#Region "Web Tab - Browse Web Portal"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the web portal form for the current LanguageCode. The web content components handler
    ''' below uses the same form without a language argument.
    ''' </summary>
    Private Sub BrowseWebPortalToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuBrowseWebPortalToolStripMenuItem.Click

        Dim DisplayWebBrowserForm As New Forms.frmWebPortal(LanguageCode)
        DisplayWebBrowserForm.ShowDialog()
        DisplayWebBrowserForm = Nothing

    End Sub

#End Region

#End Region

#Region "Web - Surveys Listings"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the surveys form for the current LanguageCode.
    ''' </summary>
    Private Sub SurveyListingToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuSurveyListingToolStripMenuItem.Click
        Dim formSurveys As New Forms.frmSurveys(LanguageCode)

        formSurveys.ShowDialog()
        formSurveys = Nothing
    End Sub

#End Region

#End Region

#Region "Web Tab - Directory Web Components - Referrals"

#Region "Properties"

#End Region

#Region "Events"

    Private Sub FrontDeskReferralsToolStripMenuItem1_Click(sender As Object, e As RoutedEventArgs) Handles mnuFrontDeskReferralsToolStripMenuItem1.Click


    End Sub


#End Region

#End Region

#Region "Web Tab - Browse Calendar Web Components"

#Region "Properties"

#End Region

#End Region

#Region "Events Listings"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Shows the events form modally with no arguments.
    ''' </summary>
    Private Sub EventsListingToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuEventsListingToolStripMenuItem.Click
        Dim formEvents As New Forms.frmEvents

        formEvents.ShowDialog()
        formEvents = Nothing
    End Sub

#End Region

#End Region

#Region "Web Tab - Browse eNews Web Components"

#Region "Properties"

#End Region

#End Region

#Region "News Search WebPart"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Shows the news search form modally with no arguments.
    ''' </summary>
    Private Sub NewsSearchToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNewsSearchToolStripMenuItem.Click

        Dim formNewsSearch As New Forms.frmNewsSearch()

        formNewsSearch.ShowDialog()
        formNewsSearch = Nothing

    End Sub

#End Region

#End Region

#Region "Web Tab - eNews Listings"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the communications list form in newsletter listing mode, with the component type
    ''' converted through ParseEnum, for the current LanguageCode.
    ''' </summary>
    Private Sub NewsListingToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNewsListingToolStripMenuItem.Click

        Dim formListing As Forms.frmCommunicationsList = New Forms.frmCommunicationsList(Web_Component_Types.eNewsWebComponents.eNewsletterListing.ParseEnum(), LanguageCode)
        formListing.ShowDialog()
        formListing = Nothing

    End Sub

#End Region

#End Region

#Region "Web Tab - Browse Web Content Components"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Uses the parameterless constructor of the web portal form, unlike the language-specific
    ''' overload used by the Browse Web Portal handler.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As RoutedEventArgs) Handles mnuBrowseWebContentComponentsToolStripMenuItem.Click

        Dim DisplayWebBrowserForm As New Forms.frmWebPortal()
        DisplayWebBrowserForm.ShowDialog()
        DisplayWebBrowserForm = Nothing

    End Sub

#End Region

#End Region

#Region "Web Tab - Browse eCommerce"

#Region "Properties"

#End Region

#Region "Events"

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As RoutedEventArgs) Handles mnuBrowseeCommerceToolStripMenuItem.Click

    End Sub

#End Region

#End Region

#Region "Web Tab - eCommerce Web Components"

#Region "Properties"

#End Region

#End Region

#Region "Web Statistics Separator"

#Region "Properties"

#End Region

#End Region

#Region "Web Statistics Tab - Newsletter Articles"

#Region "Properties"

#End Region

#End Region

#Region "Web Statistics Tab - Newsletter Articles - Article Browser"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Forwards the click, unchanged, to gfrmMain's article browser handler.
    ''' </summary>
    Private Sub ArticleBrowserToolStripMenuItem_Click_1(sender As Object, e As RoutedEventArgs) Handles mnuArticleBrowserToolStripMenuItem.Click

        gfrmMain.mnuArticleBrowserToolStripMenuItem_Click(sender, e)

    End Sub

#End Region

#End Region

#Region "Web Statistics Tab - Newsletter Articles - New Article"

#Region "Properties"

#End Region

#Region "Events"

    ''' <summary>
    ''' Forwards the click to gfrmMain's new article handler, so this menu item and that handler
    ''' start the same action.
    ''' </summary>
    Private Sub NewArticleToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuNewArticleToolStripMenuItem.Click

        gfrmMain.tlsNewArticle_Click(sender, e)

    End Sub


#End Region

#End Region

End Class
