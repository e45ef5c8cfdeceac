' Exposes shared command entry points for the events area, each turning a menu action into a view,
' dialog, report or back-office web page. When WC_WPFCommonDataManager.EventsUsingVersion2 is set,
' most commands open a route in the back-office web app; otherwise they build a WPF view, set a
' view model as its DataContext and show it as a workspace tab or dialog. Most commands first pass
' CanExecuteCommand for the Events module. Parameterless overloads show an event picker and then
' call their EventID overload. Report commands build a selection string or parameter list.
' Certificate printing builds a FixedDocument with one page per attendee.
Imports WelviNo
Imports BelreNo
Imports System.Xaml
Partial Public Class WC_WPFCommands

    Public Shared Sub Event_ViewEvent_EventSignUps(ByVal EventIDs As List(Of Integer))
        Event_ViewEvents(EventIDs)

        ' Relies on Event_ViewEvents having already opened frmEventsMain. If the form is missing,
        ' CType yields Nothing and the SetSelectedTab call fails. Tab index 2 is the sign-ups tab
        ' that this command lands on.
        CType(WC_WPFApplicationHelper.GetWindowsFormChild("frmEventsMain"), Belbenix.frmEventsMain).SetSelectedTab(2)
    End Sub


    Public Shared Sub Event_ViewEvent_EventSignUpsHoldingTank(ByVal EventID As Integer)

        Dim o As New WC_Event
        Dim c As New BelreNo.WC_EventManager
        o = c.GetEvent(EventID) 'need to make a copy of the reference, as the selected object cannot be touched 
        ' Version 0 events use the legacy WPF pending-registrations dialog. Any other version goes
        ' to the web route, so EventID 42 opens "/event/42/registrations/pending".
        If o.Version = 0 Then
            Dim s As New List(Of Integer)
            s.Add(EventID)
            Dim ucEPR As New ucEventPendingRegistrations
            ' The single ID is wrapped in a list so it shares the list-based view model. False
            ' matches the non-group case used by the list overload.
            Dim vm As New ElsaRo.WC_EventSignUpsHTViewModel(s, False)
            ucEPR.DataContext = vm

            Call WC_WPFApplicationHelper.ShowDialog(ucEPR, 650, 850, "Pending Event Sign Ups", 650, 850, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)
        Else
            WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString & "/registrations/pending")
        End If
    End Sub

    Public Shared Sub Event_ViewEvent_EventSignUpsHoldingTank(ByVal EventIDs As List(Of Integer))

        Dim ucEPR As New ucEventPendingRegistrations

        ' Group mode is chosen only for two or more IDs, so {5, 9} passes True and {5} passes
        ' False. An empty list also takes the False branch and reaches the view model with no IDs.
        If EventIDs.Count > 1 Then
            'Group view 
            Dim vm As New ElsaRo.WC_EventSignUpsHTViewModel(EventIDs, True)
            ucEPR.DataContext = vm

        Else
            Dim vm As New ElsaRo.WC_EventSignUpsHTViewModel(EventIDs, False)
            ucEPR.DataContext = vm
        End If

        Call WC_WPFApplicationHelper.ShowDialog(ucEPR, 650, 850, "Pending Event Sign Ups", 650, 850, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)



    End Sub

    Public Shared Function Event_ViewEvent_GetPendingEventRegistrationCount(ByVal EventIDs As List(Of Integer)) _
    As Integer

        Dim c As New BelreNo.WC_EventSignUpsHTManager


        ' The whole list goes to the manager in one call, and its result is returned unchanged.
        Return c.GetEventSignUpsHTCountByEventID(EventIDs)


    End Function

    Public Shared Sub Event_NewEvent()

        ' The second CanExecuteCommand argument is False in the commands that create records (new
        ' event, new registration) and True in the commands that only view or print.
        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True Then
            If WC_WPFCommonDataManager.EventsUsingVersion2 Then
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("/events/new")
            Else

                WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmEventsInsert, False, "", "")
            End If
        End If
    End Sub

    Public Shared Sub Event_NewEvent2()

        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True Then
            If WC_WPFCommonDataManager.EventsUsingVersion2 Then
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("/events/new")
            Else

                Dim vw As New ucEventsNew
                Dim vm As New ElsaRo.WC_EventViewModel
                ' NewCommand runs before the view is bound, so the view opens on a view model
                ' already in its new-record state. vm.Title is read after the command has run.
                vm.NewCommand.Execute(Nothing)
                vw.DataContext = vm
                WC_WPFApplicationHelper.AddWorkspaceTab(vw, vm.Title, "", True, True)
            End If
        End If
    End Sub

    Public Shared Sub Event_SelectEvents(Optional ByVal csvEventIDs As String = "")

        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then
            If WC_WPFCommonDataManager.EventsUsingVersion2 Then
                ' Version 2 opens the web client event home page inside the application, not a
                ' back-office route.
                WebBrowsing_ViewWebClientWebPageInApplication(WC_WPFCommonDataManager.SystemURLManager.GetWebClientEventHomePage_FullQualified_Secure(), "Select Events", True, False)
            Else

                Dim vm As New ElsaRo.WC_EventStartViewModel(csvEventIDs)

                Dim ucEv As New ucEventsSelectStart

                ucEv.DataContext = vm
                ' This AddWorkspaceTab overload takes a WPF view with a title and tooltip.
                ' Form-based commands use the overload that takes a Windows Forms form.
                WC_WPFApplicationHelper.AddWorkspaceTab(ucEv, "Select Events", "tooltip test", True, True)
            End If

        End If

    End Sub

    Public Shared Sub Event_ViewPendingEventSubmissions()


        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then
            WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmEventsHT, False, "", "")

        End If

    End Sub

    Public Shared Sub Event_FindEvents()

        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then
            If WC_WPFCommonDataManager.EventsUsingVersion2 Then
                WC_WPFCommonDataManager.SystemURLManager.GetWebClientEventHomePage_FullQualified_Secure()
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("/events")
            Else

                ' Only one events browser tab is kept. If one is already open it is brought
                ' forward instead of a second one being created.
                If WC_WPFApplicationHelper.IsWorkspaceFormOpen(GetType(Belbenix.frmEventsBrowser)) = False Then

                    WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmEventsBrowser, False, "", "")
                Else
                    WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(Belbenix.frmEventsBrowser))
                End If
            End If

        End If
    End Sub
    Public Shared Sub Event_NewRegistration(ByVal EventID As Integer, Optional ByVal EventName As String = "")


        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True Then

            ' The route is built from EventID alone, so EventID 17 opens
            ' "/event/17/registration/new". EventName takes no part in it.
            WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString & "/registration/new")


        End If
    End Sub
    Public Shared Sub Event_NewRegistration()


        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True Then

            Dim ud As New ucEventPickerDialog
            ud.HeaderText = "Click on the event you want to add a registration for"
            ' ud.SelectedEvent is read only when the dialog returns True. The ID overload that
            ' follows repeats the permission check.
            If WC_WPFApplicationHelper.ShowDialog(ud, 400, 400, "Select event", 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual) = True Then
                Event_NewRegistration(ud.SelectedEvent.EventId, "")
            End If

        End If

    End Sub

    Public Shared Sub Event_ViewAttendeesReport(ByVal EventID As Integer)
        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then


            Dim sCrit As String

            ' Builds a report selection string, so EventID 17 gives "{EventSignUps.EventID} in
            ' [17]".
            sCrit = "{EventSignUps.EventID} in [" & EventID.ToString & "]"

            WC_WPFApplicationHelper.GetReport("private_Events_EventsSignUpsAndAttendence.rpt", sCrit)

        End If
    End Sub
    Public Shared Sub Event_ViewAttendeesReport()
        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then

            Dim ud As New ucEventPickerDialog
            ud.HeaderText = "Click on the event you want to view an attendance report for"
            ' Unlike the other picker commands, this one passes an empty dialog title.
            If WC_WPFApplicationHelper.ShowDialog(ud, 400, 400, "", 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual) = True Then
                Event_ViewAttendeesReport(ud.SelectedEvent.EventId)
            End If

        End If

    End Sub

    Public Shared Sub Event_PrintNameBadges(ByVal EventID As Integer)
        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then


            Dim sCrit As String

            ' Name badges filter on the EventList table, while the attendance report filters on
            ' EventSignUps.
            sCrit = "{EventList.EventID} in [" & EventID.ToString & "]"

            WC_WPFApplicationHelper.GetReport("private_Events_NameBadge_Avery5383.rpt", sCrit)

        End If
    End Sub
    Public Shared Sub Event_PrintNameBadges()
        If CanExecuteCommand(BelreNo.WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then

            Dim ud As New ucEventPickerDialog
            ud.HeaderText = "Click on the event you want to print name badges for"
            If WC_WPFApplicationHelper.ShowDialog(ud, 400, 400, "Select event", 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual) = True Then
                Event_PrintNameBadges(ud.SelectedEvent.EventId)
            End If

        End If

    End Sub

    ''' <summary>
    ''' No permission check and no version switch here: the legacy items dialog always opens on the
    ''' existing items.
    ''' </summary>
    Public Shared Sub Event_AddOrEditEventItems(ByVal EventID As Integer)
        Dim vw As New ucEventItems
        Dim vm As New ElsaRo.WC_EventPricesViewModel(EventID)
        vw.DataContext = vm
        Call WC_WPFApplicationHelper.ShowDialog(vw, 650, 850, "Event Items", 650, 850, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)


    End Sub
    Public Shared Sub Event_AddEventItem(ByVal EventID As Integer)

        If WC_WPFCommonDataManager.EventsUsingVersion2 Then
            ' Version 2 reuses the web edit-event page and adds editeventitems=true to its query
            ' string.
            WebBrowsing_ViewWebClientWebPageInApplication(BelreNo.WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_WPFCommonDataManager.SystemURLManager.GetWebClientEventEditEventPage_FullQualified_Secure(EventID), "editeventitems", "true"), "Event", True, False)
        Else
            Dim vw As New ucEventItems
            Dim vm As New ElsaRo.WC_EventPricesViewModel(EventID)
            ' Running NewCommand first makes the legacy dialog open with a new item started, which
            ' is how it differs from Event_AddOrEditEventItems.
            vm.NewCommand.Execute(Nothing)
            vw.DataContext = vm
            Call WC_WPFApplicationHelper.ShowDialog(vw, 650, 850, "Event Items", 650, 850, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual)

        End If
    End Sub

    Public Shared Sub Event_ViewEventCertificates(ByVal EventID As Integer)

        Dim ReportParams = New ArrayList
        ' Each report parameter is an object array of name, an empty string and value, here the
        ' event ID.
        ReportParams.Add(New Object() {"EventID", "", EventID})
        Report_ViewReport("\Reports\Events_EventCertificate.rpt", ReportParams, True, 0, False, False, False)

    End Sub
    Public Shared Sub Event_ViewEventCertificatesXAML(ByVal EventID As Integer)

        Dim vm As New ElsaRo.WC_EventCertificateViewModel(EventID)


        Dim bLoose As Boolean
        Dim sFileName As String

        'Certificate Letter Template
        sFileName = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\Events\EventCertificate.xaml"
        Dim fiLetterFile = New IO.FileInfo(sFileName)

        If (fiLetterFile.Exists) Then
            bLoose = True
        End If

        Dim dlg As New System.Windows.Controls.PrintDialog
        ' ShowDialog returns a nullable Boolean. Comparing it to True skips printing when the
        ' dialog is cancelled or returns Nothing.
        Dim bPrintOK As Boolean? = dlg.ShowDialog
        If bPrintOK = True Then

            Dim doc As New System.Windows.Documents.FixedDocument

            ' The page size comes from the chosen printer's printable area, so each page is
            ' measured and arranged to fit what that printer can print.
            Dim pageSize As New System.Windows.Size(dlg.PrintableAreaWidth, dlg.PrintableAreaHeight)
            doc.DocumentPaginator.PageSize = pageSize

            Dim objCert As ucEventCertificate
            objCert = New ucEventCertificate

            Dim p As Integer = 0
            ' Each attendee yields one page, and p counts pages in step, so three attendees give
            ' pages 0, 1 and 2.
            For Each ea As WelviNo.WC_EventAttendee In vm.EventAttendeeCollectionView

                Dim FixedPage1 As New Windows.Documents.FixedPage

                FixedPage1.Width = doc.DocumentPaginator.PageSize.Width
                FixedPage1.Height = doc.DocumentPaginator.PageSize.Height
                FixedPage1.Measure(pageSize)
                FixedPage1.Arrange(New System.Windows.Rect(New System.Windows.Point(0, 0), pageSize))
                FixedPage1.UpdateLayout()

                Dim ObjLetter As BeltaNo.WC_UserControl

                If bLoose Then
                    Dim xamlHelper = New BelreNo.WC_XamlUtilities
                    ' A fresh control is created for each page because a WPF element can have only
                    ' one parent, so a single instance cannot be placed on several FixedPages.
                    ObjLetter = xamlHelper.GetUIObjectsFromLooseXAMLFileIfExists(GetType(ucEventCertificate), sFileName, "SelvaTix")
                Else
                    ObjLetter = New ucEventCertificate()
                End If

                ObjLetter.Height = FixedPage1.Height
                ObjLetter.Width = FixedPage1.Width
                ' The DataContext is the p-th item of the same collection view being enumerated,
                ' so it matches ea as long as the enumeration runs in index order.
                ObjLetter.DataContext = vm.EventAttendeeCollectionView.GetItemAt(p)
                FixedPage1.Children.Add(ObjLetter)

                Dim pageContent As New System.Windows.Documents.PageContent
                ' The FixedPage is attached to its PageContent through IAddChild before the
                ' PageContent joins the document.
                CType(pageContent, System.Windows.Markup.IAddChild).AddChild(FixedPage1)
                doc.Pages.Add(pageContent)

                p = p + 1

            Next

            ' All certificate pages go to the printer as a single job named "Event Certificates".
            dlg.PrintDocument(doc.DocumentPaginator, "Event Certificates")

        End If

    End Sub


End Class
