' Decides how a navigation inside the embedded web-client browser is handled, by reading the
' target URL's path and query string and either acting natively or adjusting the browser tab. A
' "Feature" query parameter selects a command: opening a pre-filled mailer grid, showing a report
' filtered to one event, or opening project, invoice, payment or pending-submission screens.
' Without it, the current browser tab is retitled with the event ID and, in some cases, replaced
' by a fresh tab. A second pass then runs on the bare path in both cases. It sends older event
' pages and profile pages to native screens, closes a merge tab, or pops up a help-video window.
' The Boolean result records whether any of these branches took the navigation over.
Imports System.Windows
Imports Belbenix
Imports BelreNo
Imports WelviNo

Partial Public Class WC_WPFCommands
#Region "Event Handling Methods"
#End Region

    ''' <summary>
    ''' Returns True when a branch acted on the navigation, otherwise False. The Feature branch and
    ''' the final path switch can both run for the same URI, and either one can set the result.
    ''' ucBrowser is read only in the branch without Feature, which uses its URL and Title, so
    ''' callers reaching that branch supply a browser.
    ''' </summary>
    Public Shared Function Event_HandleBrowserNavigation(objURI As Uri, Optional ucBrowser As ucWebClientBrowser = Nothing) As Boolean

        'NOTE: RETURN A TRUE OR FALSE IF THE METHOD WALKED THE EVENT... SOME CODE IN THE UC FOR THE BROWSER HANDLES SOME OF WHAT NEEDS TO BE DONE HERE

        Dim blnReturnValue As Boolean = False
        ' Holds the DNH query flag. When it is set, the edit.aspx and help/video.aspx cases in the
        ' final switch are skipped, so this method does not take over those pages.
        Dim blnReturnValue2 As Boolean = False

        'need to make sure we don't hijack the work that wc_wpf is doing by moving it here for v13... might find a better way to handle this
        blnReturnValue2 = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("DNH", WC_QueryStringHelper.ExpectedType.BooleanType, objURI.AbsoluteUri)

        Dim strPathAndQuery As String = objURI.PathAndQuery
        ' The path with its query removed is kept for the closing Select Case, which matches exact
        ' lower-case paths such as "/v12/webclient/profile/index.aspx".
        Dim strURL As String = WC_QueryStringHelper.GetURLWithoutQueryString(strPathAndQuery)


        'process for event
        If WC_QueryStringHelper.QueyrstringParameterExists("Feature", strPathAndQuery) Then
            Dim strTask As String
            Dim intEventID As Integer


            ' The Feature value picks the case below. The eventid value is read here once, for
            ' every case that needs an event, even for cases that do not use it.
            Dim VarTask As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("Feature", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery)
            Dim VarEventID As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("eventid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)

            ' Converted before the Select Case, so every case shares this one integer. For
            ' example, "?Feature=PrintNameBadges&eventid=42" gives intEventID = 42.
            intEventID = CInt(VarEventID)
            strTask = VarTask.ToString.Trim

            ' Both sides are lower-cased and trimmed, so "printnamebadges" and "PrintNameBadges"
            ' select the same case. A Feature value matching no case leaves the result False from
            ' this block, but the final path switch still runs.
            Select Case strTask.ToLower.Trim
                Case "EmailSelectedSignUpsCommand".ToLower.Trim

                    ' Any exception in this Try, for example from a non-numeric ID, stops the loop
                    ' before ShowInSelvaTix. The rows already added are never shown, nothing is
                    ' reported, and the case still returns True.
                    Try
                        Dim frmMailer As New frmMailer

                        Dim objEventSignUpManager As New WC_EventSignUpManager
                        Dim objEventSignUp As WC_EventSignUp
                        Dim strSignUpIDArray As String
                        ' The query is lower-cased before the lookup, which matches the
                        ' all-lower-case parameter name used here.
                        Dim strVariable = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("signupids", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                        strSignUpIDArray = CStr(strVariable)

                        If strSignUpIDArray <> "" Then
                            ' Comma-separated IDs, for example "12,15", become one recipient row
                            ' each, in the order given. An empty value skips the mailer entirely.
                            Dim strArray As String() = strSignUpIDArray.Split(",")
                            Dim intIntegerArray As Integer
                            For Each strValue As String In strArray
                                intIntegerArray = CInt(strValue)

                                objEventSignUp = New WC_EventSignUp
                                ' Each sign-up is loaded by its own ID, and its name, email and
                                ' profile ID fill the mailer row.
                                objEventSignUp = objEventSignUpManager.GetEventSignUp(intIntegerArray)

                                ' AddNew gives a row in edit mode. The cells are filled and then
                                ' EndEdit commits it to the recipient grid. This pattern is
                                ' repeated in every mailer case below.
                                Dim Row = frmMailer.dgTo.DataRows.AddNew()

                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objEventSignUp.FName + " " + objEventSignUp.LName
                                ' Each recipient is set to email only: postal mail and fax are
                                ' turned off, and the fax number is blank.
                                CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                                CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objEventSignUp.Email
                                CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objEventSignUp.ProfileID
                                CType(Row, Xceed.Grid.CellRow).EndEdit()

                            Next

                            ' Shown only after all rows are built, and only when at least one ID
                            ' string was present.
                            frmMailer.ShowInSelvaTix()
                        End If

                    Catch ex As Exception

                    End Try

                    blnReturnValue = True

                Case "EmailSelectedProfilesCommand".ToLower.Trim

                    Try

                        Dim frmMailer As New frmMailer

                        Dim objProfileManager As New WC_ProfileManager
                        Dim objProfile As WC_Profile
                        Dim intProfileID As Integer
                        Dim strProfileIDArray As String
                        ' Same flow as the sign-up case, but the IDs are profile IDs, each
                        ' resolved through the profile manager.
                        Dim strVariable = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ProfileIDs", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                        strProfileIDArray = CStr(strVariable)


                        If strProfileIDArray <> "" Then
                            Dim strArray As String() = strProfileIDArray.Split(",")
                            For Each strValue As String In strArray
                                intProfileID = CInt(strValue)

                                objProfile = New WC_Profile
                                ' Profiles use FirstName/LastName and ProfileId, while sign-ups
                                ' and attendees use FName/LName and ProfileID.
                                objProfile = objProfileManager.GetProfileFromProfileID(intProfileID)

                                Dim Row = frmMailer.dgTo.DataRows.AddNew()

                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objProfile.FirstName + " " + objProfile.LastName
                                CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                                CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objProfile.Email
                                CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objProfile.ProfileId
                                CType(Row, Xceed.Grid.CellRow).EndEdit()


                            Next

                            ' The mailer is shown only when the ProfileIDs value was non-empty. An
                            ' exception in the loop skips it silently.
                            frmMailer.ShowInSelvaTix()
                        End If

                    Catch ex As Exception

                    End Try

                    blnReturnValue = True

                Case "EmailSelectedAttendeesCommand".ToLower.Trim

                    Try

                        Dim frmMailer As New frmMailer

                        Dim objEventAttendeeManager As New WC_EventAttendeeManager
                        Dim objEventAttendee As WC_EventAttendee
                        Dim intEventAttendeeID As Integer
                        Dim strEventAttendeeIDArray As String
                        ' Attendee IDs come from the lower-cased query, like the other selected-ID
                        ' cases.
                        Dim strVariable = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("EventAttendeeIDs", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                        strEventAttendeeIDArray = CStr(strVariable)


                        If strEventAttendeeIDArray <> "" Then
                            Dim strArray As String() = strEventAttendeeIDArray.Split(",")
                            For Each strValue As String In strArray
                                intEventAttendeeID = CInt(strValue)

                                objEventAttendee = New WC_EventAttendee
                                ' Each attendee ID loads one attendee record, whose profile ID
                                ' goes into the row.
                                objEventAttendee = objEventAttendeeManager.GetEventAttendee(intEventAttendeeID)

                                Dim Row = frmMailer.dgTo.DataRows.AddNew()

                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objEventAttendee.FName + " " + objEventAttendee.LName
                                CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                                CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                                CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objEventAttendee.Email
                                CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objEventAttendee.ProfileID
                                CType(Row, Xceed.Grid.CellRow).EndEdit()

                            Next

                            ' An exception while loading any attendee skips the mailer without a
                            ' message, as in the two cases above.
                            frmMailer.ShowInSelvaTix()
                        End If

                    Catch ex As Exception

                    End Try


                    blnReturnValue = True

                Case "EmailAttendeesCommand".ToLower.Trim

                    Try

                        Dim frmMailer As New frmMailer


                        Dim objEventAttendeeManager As New WC_EventAttendeeManager

                        ' Unlike the "Selected" cases, the recipients come from every attendee of
                        ' intEventID rather than from an ID list in the query.
                        For Each objAttendee In objEventAttendeeManager.GetEventAttendeesForEventID(intEventID)

                            Dim Row = frmMailer.dgTo.DataRows.AddNew()

                            CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objAttendee.FName + " " + objAttendee.LName
                            CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                            CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objAttendee.Email
                            CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                            CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objAttendee.ProfileID
                            CType(Row, Xceed.Grid.CellRow).EndEdit()

                        Next

                        frmMailer.ShowInSelvaTix()

                    Catch ex As Exception
                        ' This case shows the innermost exception in a message box instead of
                        ' swallowing it. Rows added before the failure are still never shown.
                        System.Windows.Forms.MessageBox.Show(ex.GetBaseException().ToString)
                    End Try

                    blnReturnValue = True

                Case "PrintNameBadges".ToLower.Trim
                    Dim strSubreportFileName As String = "/Reports/private_Events_NameBadge_Avery5383.rpt"
                    ' Selection formula for the report. With intEventID = 42 it becomes
                    ' "{EventList.EventID} In [42]".
                    Dim strFilter As String = "{EventList.EventID} In [" + intEventID.ToString + "]"
                    ' Reports go through the shared command object rather than through this
                    ' class's own static members. The filter overload takes a formula string.
                    WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strSubreportFileName, strFilter)

                    blnReturnValue = True

                Case "AttendeesReport".ToLower.Trim
                    Dim strSubreportFileName As String = "\Reports\private_Events_EventsSignUpsAndAttendence.rpt"
                    ' Same filter pattern as the name badges, but on the EventSignUps table. This
                    ' report path uses backslashes where the badge path uses forward slashes.
                    Dim strFilter As String = "{EventSignUps.EventID} In [" + intEventID.ToString + "]"
                    WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strSubreportFileName, strFilter)
                    blnReturnValue = True

                Case "AttendeesSurveyAnswersReport".ToLower.Trim

                    Dim objParameters As New ArrayList
                    Dim strSubreportFileName As String = "\Reports\Events_AttendeesSurveyAnswers.rpt"
                    ' A three-slot array: the parameter name, an empty second slot, and the event
                    ' ID as the value. Wrapped in an ArrayList, it selects the parameter overload
                    ' of Report_ViewReport instead of the filter-formula overload.
                    Dim objParameter(2) As Object
                    objParameter(0) = "EventID"
                    objParameter(1) = ""
                    objParameter(2) = intEventID
                    objParameters.Add(objParameter)
                    WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strSubreportFileName, objParameters)
                    blnReturnValue = True

                Case "EventSignUpsSurveyAnswersReport".ToLower.Trim

                    ' Same parameter layout as the attendee survey report, pointed at the sign-up
                    ' survey report.
                    Dim objParameters As New ArrayList
                    Dim strSubreportFileName As String = "\Reports\Events_SignUpsSurveyAnswers.rpt"
                    Dim objParameter(2) As Object
                    objParameter(0) = "EventID"
                    objParameter(1) = ""
                    objParameter(2) = intEventID
                    objParameters.Add(objParameter)
                    WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strSubreportFileName, objParameters)
                    blnReturnValue = True

                Case "EmailMembersNotSignedUpForEvent".ToLower.Trim

                    Try

                        Dim frmMailer As New frmMailer

                        Dim objEventSignUpManager As New WC_EventSignUpManager

                        ' Recipients are the members the sign-up manager reports as not signed up
                        ' for intEventID.
                        For Each objProfile In objEventSignUpManager.GetMembersNotSignedUpForAnEvent(intEventID)

                            Dim Row = frmMailer.dgTo.DataRows.AddNew()

                            ' When both first and last name are empty, ReportName is used instead,
                            ' so the row never gets a name made only of a blank space. Or
                            ' evaluates both comparisons.
                            If objProfile.FirstName <> "" Or objProfile.LastName <> "" Then
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objProfile.FirstName + " " + objProfile.LastName
                            Else
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objProfile.ReportName

                            End If
                            ' The cells are the same as in the other mailer cases, only set in a
                            ' different order, which has no effect before EndEdit.
                            CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                            CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objProfile.Email
                            CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                            CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objProfile.ProfileId
                            CType(Row, Xceed.Grid.CellRow).EndEdit()

                        Next

                        frmMailer.ShowInSelvaTix()
                    Catch ex As Exception
                        ' Failures are shown to the user in a message box. The mailer is not
                        ' opened, and the case still returns True.
                        System.Windows.Forms.MessageBox.Show(ex.GetBaseException().ToString)
                    End Try

                    blnReturnValue = True

                Case "EmailMembersRelatedProfilesNotSignedUpForEvent".ToLower.Trim

                    Try

                        Dim frmMailer As New frmMailer

                        Dim objEventSignUpManager As New WC_EventSignUpManager

                        ' Same flow as the previous case, but the list is the members' related
                        ' profiles not signed up for the event.
                        For Each objProfile In objEventSignUpManager.GetMembersRelatedProfilesNotSignedUpForAnEvent(intEventID)

                            Dim Row = frmMailer.dgTo.DataRows.AddNew()

                            If objProfile.FirstName <> "" Or objProfile.LastName <> "" Then
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objProfile.FirstName + " " + objProfile.LastName
                            Else
                                CType(Row, Xceed.Grid.CellRow).Cells("ProfileName").Value = objProfile.ReportName

                            End If
                            CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value = True
                            CType(Row, Xceed.Grid.CellRow).Cells("SendFax").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("Email").Value = objProfile.Email
                            CType(Row, Xceed.Grid.CellRow).Cells("Fax").Value = ""
                            CType(Row, Xceed.Grid.CellRow).Cells("SendMail").Value = False
                            CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value = objProfile.ProfileId
                            CType(Row, Xceed.Grid.CellRow).EndEdit()

                        Next

                        ' The mailer opens once, after every related profile has been added.
                        frmMailer.ShowInSelvaTix()
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.GetBaseException().ToString)
                    End Try

                    blnReturnValue = True

                Case "PrintEventCertificates".ToLower.Trim

                    ' The certificate view takes the shared intEventID, parsed from the eventid
                    ' parameter.
                    WC_WPFCommands.Event_ViewEventCertificates(intEventID)

                    blnReturnValue = True

                Case "NewProject".ToLower.Trim
                    ' The shared intEventID is passed in, so a new project can be tied to the
                    ' event from the query.
                    Project_NewProject(intEventID)
                    blnReturnValue = True
                Case "EditProject".ToLower.Trim
                    ' ProjectID is read from the original-case query. Its integer drives the
                    ' project view, and eventid is not used.
                    Dim varProjectID As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ProjectID", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                    Dim intProjectID As Integer = CInt(varProjectID)
                    Project_ViewProject(intProjectID)
                    blnReturnValue = True

                Case "ApplyPaymentToInvoices".ToLower.Trim

                    Dim strInvoiceIDArray As String
                    ' invoicenums is read from the lower-cased query and parsed into a list of
                    ' integers. An empty value skips the payment screen but still returns True.
                    Dim VarInvoiceIDArray As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("invoicenums", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                    strInvoiceIDArray = CStr(VarInvoiceIDArray)

                    If strInvoiceIDArray <> "" Then
                        ' The comma-separated invoice numbers, for example "101,102", become a
                        ' list that is passed as one batch to a single payment screen.
                        Payment_NewPaymentForInvoices(WC_ListHelper.ConvertCSVToListOfInteger(strInvoiceIDArray, False))
                    End If
                    blnReturnValue = True

                Case "EditInvoices".ToLower.Trim

                    Dim strInvoiceIDArray As String
                    ' Same parsing as the payment case. The resulting list opens the invoice
                    ' editor for all listed invoices at once.
                    Dim VarInvoiceIDArray As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("invoicenums", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                    strInvoiceIDArray = CStr(VarInvoiceIDArray)

                    If strInvoiceIDArray <> "" Then
                        Invoice_ViewInvoices(WC_ListHelper.ConvertCSVToListOfInteger(strInvoiceIDArray, False))
                    End If

                    blnReturnValue = True

                Case "ViewCreditCardTransactionsForInvoiceNums".ToLower.Trim
                    Dim strInvoiceIDArray As String
                    ' Same invoicenums parsing again, used to filter the credit-card transaction
                    ' view.
                    Dim VarInvoiceIDArray As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("invoicenums", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery.ToLower)
                    strInvoiceIDArray = CStr(VarInvoiceIDArray)

                    If strInvoiceIDArray <> "" Then
                        CreditCard_ViewCreditCardTransactionsForInvoiceNums(WC_ListHelper.ConvertCSVToListOfInteger(strInvoiceIDArray, False))
                    End If

                    blnReturnValue = True

                ' The Feature value must match this spelling exactly (ignoring case) for the
                ' pending-submissions view to open.
                Case "PendingEventSumissions".ToLower.Trim
                    Event_ViewPendingEventSubmissions()
                    blnReturnValue = True

            End Select

        Else
            ' handle browser tab name if not a special event

            Dim strBrowserEventId As String = ""
            ' The event ID of the page being navigated to drives the tab title. The ID from the
            ' browser's current URL is read as well.
            Dim intCurrentEventID As Integer = GetEventIDFromURL(strPathAndQuery)
            Dim CurrentEventID As Integer = GetEventIDFromURL(ucBrowser.URL)
            Dim blnCopyEvent As Boolean = False

            ' copyevent matters only when the browser is currently on the dashboard page, in the
            ' ElseIf below.
            blnCopyEvent = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("copyevent", WC_QueryStringHelper.ExpectedType.BooleanType, objURI.AbsoluteUri)


            ' Retitling happens only for URLs with a positive event ID, and never while the tab
            ' title contains "Select Events".
            If intCurrentEventID > 0 AndAlso Not ucBrowser.Title.Contains("Select Events") Then

                Dim strDefaultBrowserTabName As String = ""
                Try
                    ' For ".../event/edit.aspx" this yields "edit". The full path is kept only
                    ' when the call throws, and only that full path can still contain "/webclient"
                    ' for the next block.
                    strDefaultBrowserTabName = System.IO.Path.GetFileNameWithoutExtension(WC_QueryStringHelper.GetURLWithoutQueryString(strPathAndQuery))
                Catch ex As Exception
                    strDefaultBrowserTabName = WC_QueryStringHelper.GetURLWithoutQueryString(strPathAndQuery)
                End Try

                If strDefaultBrowserTabName.ToLower.Trim.Contains("/webclient") Then
                    Dim intTempStartPoint As Integer = strDefaultBrowserTabName.ToLower.Trim.IndexOf("/webclient")
                    ' The match must be past index 0, so a path that starts with "/webclient" is
                    ' not trimmed.
                    If intTempStartPoint > 0 Then
                        'add 11 characters
                        intTempStartPoint += 11
                        'if there is more than the v12/webclient/ in the url...
                        If strDefaultBrowserTabName.Length > intTempStartPoint Then
                            ' Adding 11 skips "/webclient" (10 characters) and the slash after it.
                            ' For "/v12/webclient/event/edit.aspx" the match is at 4, the start
                            ' becomes 15, and the text becomes "event edit" and then "Event Edit".
                            strDefaultBrowserTabName = strDefaultBrowserTabName.ToLower.Trim.Substring(intTempStartPoint).Replace("/", " ").Replace(".aspx", "")
                            strDefaultBrowserTabName = StrConv(strDefaultBrowserTabName, VbStrConv.ProperCase)
                            If strDefaultBrowserTabName.Trim = "" Then
                                'this means there was nothing in the web client after the /v12/webclient/ so this should be the home page... returning Web Client
                                strDefaultBrowserTabName = "Web Client"
                            End If

                        End If
                    End If
                End If

                ' Proper-casing turns "edit" into "Edit", which is the base of the new tab title.
                Dim strDefaultBrowserTabNameProperCase As String = StrConv(strDefaultBrowserTabName, VbStrConv.ProperCase)
                Dim strTitleToCheck As String = ucBrowser.Title
                strBrowserEventId = " (Event ID " + intCurrentEventID.ToString + ")"
                Dim strDefaultBrowserTabNameWithEventID As String = strDefaultBrowserTabNameProperCase.Trim
                ' The event suffix is appended only if it is not already there. With event 42,
                ' "Edit" becomes "Edit (Event ID 42)", which is compared with the old title below.
                If Not strDefaultBrowserTabNameWithEventID.EndsWith(strBrowserEventId) Then strDefaultBrowserTabNameWithEventID = strDefaultBrowserTabNameWithEventID & strBrowserEventId

                ' The title is set at once, before the decision below. The old title was saved
                ' first so that it can still be compared and removed.
                ucBrowser.Title = strDefaultBrowserTabNameProperCase.Trim + strBrowserEventId

                'for causing a click... we need data from the frm
                Dim strAbsoluteURI As String = objURI.AbsoluteUri
                ' The check is on the page the browser is currently showing, not on the target.
                ' Only when the current page is the dashboard does the copy-event path apply.
                If Not ucBrowser.URL.Contains("v12/webclient/event/dashboard.aspx") Then
                    ' A fresh tab replaces the current one only when the target is the edit page,
                    ' the computed title differs from the old one, and the old title carries no
                    ' event suffix. Otherwise the title is just updated in place.
                    If strDefaultBrowserTabNameWithEventID <> strTitleToCheck And objURI.AbsoluteUri.Contains("v12/webclient/event/edit.aspx") AndAlso Not strTitleToCheck.EndsWith(strBrowserEventId) Then

                        'this code handles IF we are changing events from a page that is ON the edit page... if we keep it on the edit page, we simply need to load the 
                        'else if is for when we are moving off of the edit page to ANOTHER different page

                        'NOTE: WE WILL NEED TO MONITOR wether or not we simply fire a redirect to the page we are on... if that comes off the stack and is premissed to cause a perm page change
                        'then we will need to remove the tab we are currently ON and fire that so it will see that it can just rebuild a tab and change the page on an existing and this
                        'should prevent the creation of unneeded temporary additional tabs in the browser control

                        WC_WPFApplicationHelper.RemoveWorkSpaceTab(strTitleToCheck)
                        ' The page reopens under the proper-cased name without the event suffix,
                        ' and the old tab is removed first so that only one tab is left for the
                        ' page.
                        WebBrowsing_ViewWebClientWebPageInApplication(strAbsoluteURI, strDefaultBrowserTabNameProperCase.Trim, True, False)
                    Else
                        ' Keeps the current tab and gives it the suffixed title, for example "Edit
                        ' (Event ID 42)".
                        ucBrowser.Title = strDefaultBrowserTabNameWithEventID

                    End If
                ElseIf blnCopyEvent And strDefaultBrowserTabNameWithEventID <> strTitleToCheck Then
                    'it should be just trying to relode the same page... therefore 

                    WC_WPFApplicationHelper.RemoveWorkSpaceTab(strTitleToCheck.Replace("Dashboard", "Event Details"))
                    ' When the browser is on the dashboard and copyevent is set, the tab is looked
                    ' up under its "Event Details" form of the old title and closed. The target
                    ' then reopens in a tab named "Edit".
                    WebBrowsing_ViewWebClientWebPageInApplication(strAbsoluteURI, "Edit", True, False)

                End If

            End If


        End If

        ' This runs after either branch above, on the path without its query, lower-cased. It can
        ' set the result to True even when no Feature case matched.
        Select Case strURL.ToLower.Trim
            Case "/external/wcpages/v12/webclient/event/edit.aspx"
                If Not blnReturnValue2 Then
                    ' Event pages are handed to native screens only for events whose Version is
                    ' below 2. For newer events the web page stays, and the result is unchanged
                    ' here.
                    Dim intEventIDForPageValidation As Integer = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("eventid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                    If intEventIDForPageValidation > 0 Then
                        ' Each of these cases builds a new event manager and loads the event just
                        ' to read its Version. An eventid of 0 or less skips the load.
                        If New WC_EventManager().GetEvent(intEventIDForPageValidation).Version < 2 Then
                            ' The single ID is wrapped in a one-item list, because the event
                            ' editor takes a list of IDs.
                            WC_WPFCommands.Event_EditEvents(WC_ListHelper.ConvertIntegerToListOfInteger(intEventIDForPageValidation))
                            blnReturnValue = True
                        End If
                    End If
                End If
            Case "/external/wcpages/v12/webclient/event/detail.aspx"
                Dim intEventIDForPageValidation As Integer = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("eventid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                If intEventIDForPageValidation > 0 Then
                    If New WC_EventManager().GetEvent(intEventIDForPageValidation).Version < 2 Then
                        ' Detail and dashboard pages for older events both open the native event
                        ' view.
                        WC_WPFCommands.Event_ViewEvents(WC_ListHelper.ConvertIntegerToListOfInteger(intEventIDForPageValidation))
                        blnReturnValue = True
                    End If
                End If
            Case "/external/wcpages/v12/webclient/event/dashboard.aspx"
                Dim intEventIDForPageValidation As Integer = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("eventid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                If intEventIDForPageValidation > 0 Then
                    If New WC_EventManager().GetEvent(intEventIDForPageValidation).Version < 2 Then
                        WC_WPFCommands.Event_ViewEvents(WC_ListHelper.ConvertIntegerToListOfInteger(intEventIDForPageValidation))
                        blnReturnValue = True
                    End If
                End If

            Case "/external/wcpages/v12/webclient/event/management.aspx"
                Dim intEventIDForPageValidation As Integer = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("eventid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                If intEventIDForPageValidation > 0 Then
                    If New WC_EventManager().GetEvent(intEventIDForPageValidation).Version < 2 Then
                        ' Management pages for older events open the native registration manager
                        ' instead.
                        WC_WPFCommands.Event_ManageRegistrations(WC_ListHelper.ConvertIntegerToListOfInteger(intEventIDForPageValidation))
                        blnReturnValue = True
                    End If
                End If
            Case "/v12/webclient/profile/detail.aspx"
                ' Profile detail has no version check. Any positive profileid opens the native
                ' profile view and marks the navigation handled.
                Dim intProfileIDForPageValidation As Integer = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("profileid", WC_QueryStringHelper.ExpectedType.NumberType, strPathAndQuery)
                If intProfileIDForPageValidation > 0 Then
                    WC_WPFCommands.Profile_ViewProfile(intProfileIDForPageValidation)
                    blnReturnValue = True
                End If
            Case "/v12/webclient/profile/index.aspx"
                ' Reaching the profile index closes any "Merge Profiles" tab. This leaves the
                ' result as it was, so the web page still loads.
                WC_WPFApplicationHelper.RemoveWorkSpaceTab("Merge Profiles")
            Case "/external/wcpages/v12/webclient/help/video.aspx"
                If Not blnReturnValue2 Then
                    ' A blank or missing keyword does nothing here. A non-blank one opens a
                    ' separate 730x495 window that hosts the help-video control.
                    Dim strKeyword As String = CStr(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("keyword", WC_QueryStringHelper.ExpectedType.StringType, strPathAndQuery))
                    If Not String.IsNullOrWhiteSpace(strKeyword) Then
                        Dim newWindow As New Window
                        newWindow.WindowStyle = WindowStyle.SingleBorderWindow
                        newWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen
                        ' The icon is looked up as a resource by its key, through the new window's
                        ' resource lookup.
                        newWindow.Icon = newWindow.FindResource("ri_BelbenixJack_ico")
                        newWindow.Height = 495
                        newWindow.Width = 730
                        Dim uc As New ucVideoHelpWindow
                        uc.Keyword = strKeyword
                        newWindow.Content = uc
                        ' Show is non-modal, so this method returns True at once while the video
                        ' window stays open.
                        newWindow.Show()
                        blnReturnValue = True
                    End If
                End If
        End Select

        ' A True result means some branch above took over the navigation. As the note at the top
        ' says, the browser control's own code handles the rest.
        Return blnReturnValue

    End Function

End Class
