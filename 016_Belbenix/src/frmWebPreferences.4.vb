' Builds the CSS for the web preference styles and publishes it as WCControls.css. GetCSSText
' either downloads the stylesheet the site currently serves or assembles twelve class rules from
' the first row of three style datasets. WriteCSSFileOnServer writes a finished stylesheet to a
' local file and uploads it. In override mode it takes the user's text from txtCSS, after checking
' that the same twelve class names appear in it. Otherwise it splices the supplied CSS between
' begin and end marker comments in the served file. The checkbox handlers keep dependent options
' consistent, and make txtCSS editable only while override mode is on.
Imports BelreNo
Imports SyvaLio.FileSystem
Partial Public Class frmWebPreferences
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Returns stylesheet text, either downloaded or generated, so the result's source depends only
    ''' on chkOverrideCSS at call time. When generating, every rule has the same shape: selector
    ''' line, blank line, thirteen tab-indented "property: value ;" lines, blank line, closing
    ''' brace, blank line. Because each append starts with vbCrLf, the text begins with a line break
    ''' even though it starts out empty.
    ''' </summary>
    Private Function GetCSSText() As String
        Try
            Dim lstr_Return As String = ""

            ' In override mode nothing is generated; the caller gets exactly what the site
            ' currently serves.
            If chkOverrideCSS.Checked Then

                Dim loc_wclient As New System.Net.WebClient()
                ' The download goes into the user's temp folder under a fixed name, so each call
                ' overwrites the previous copy.
                Dim lstr_CSSLocalPath As String = IO.Path.GetTempPath() & "\WCControls.css"
                ' The URL is the application's web root, then mstr_WebsiteRootFolder, then the
                ' WCControls path, joined with no separator added between the first two parts.
                ' DownloadFile throws a WebException if the file can't be fetched, and the outer
                ' Catch rethrows it to the caller.
                loc_wclient.DownloadFile(WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCControls/WCCOntrols.css", lstr_CSSLocalPath)
                loc_wclient = Nothing

                ' The file just saved is read back whole and returned as the override text.
                lstr_Return = My.Computer.FileSystem.ReadAllText(lstr_CSSLocalPath)

            Else
                ' Only row 0 of each dataset is used, so each table must already hold at least one
                ' row or the indexer throws. Any extra rows are ignored.
                Dim drGen As DataRow = Me.DsWebPreferencesGeneralStyle1.Tables(0).Rows(0)
                Dim drEventList As DataRow = Me.DsWebPreferencesEventListStyle1.Tables(0).Rows(0)
                Dim drCal As DataRow = Me.DsWebPreferencesEventCalendarStyle1.Tables(0).Rows(0)


                '--------------------------------------------------------------------------------
                'Begin General Style CSS
                '--------------------------------------------------------------------------------
                lstr_Return = lstr_Return & vbCrLf & ".GeneralHeader {"
                lstr_Return = lstr_Return & vbCrLf
                ' Column names follow the pattern prefix, underscore, property, and each value is
                ' copied verbatim after the CSS property name. For example, a GENHeader_ForeColor
                ' of "#336699" yields a tab, then "color: #336699 ;". A DBNull value converts to
                ' an empty string, which gives "color:  ;". A column name missing from the table
                ' makes Item throw.
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drGen.Item("GENHeader_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drGen.Item("GENHeader_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drGen.Item("GENHeader_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drGen.Item("GENHeader_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drGen.Item("GENHeader_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drGen.Item("GENHeader_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drGen.Item("GENHeader_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drGen.Item("GENHeader_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drGen.Item("GENHeader_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drGen.Item("GENHeader_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drGen.Item("GENHeader_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drGen.Item("GENHeader_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drGen.Item("GENHeader_BorderColor").ToString & " ;"
                ' The bare vbCrLf here, like the one after each opening brace, leaves a blank line
                ' inside the braces for readability.
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                ' The trailing line break separates this rule from the next selector, whose own
                ' leading vbCrLf adds one more blank line.
                lstr_Return = lstr_Return & vbCrLf

                ' GeneralBody reads the same thirteen properties from the GENBody_ columns of the
                ' same general-style row.
                lstr_Return = lstr_Return & vbCrLf & ".GeneralBody {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drGen.Item("GENBody_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drGen.Item("GENBody_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drGen.Item("GENBody_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drGen.Item("GENBody_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drGen.Item("GENBody_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drGen.Item("GENBody_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drGen.Item("GENBody_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drGen.Item("GENBody_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drGen.Item("GENBody_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drGen.Item("GENBody_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drGen.Item("GENBody_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drGen.Item("GENBody_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drGen.Item("GENBody_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' GeneralHyperlink completes the three general classes, using the GENHyperlink_
                ' columns.
                lstr_Return = lstr_Return & vbCrLf & ".GeneralHyperlink {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drGen.Item("GENHyperlink_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drGen.Item("GENHyperlink_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drGen.Item("GENHyperlink_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drGen.Item("GENHyperlink_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drGen.Item("GENHyperlink_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drGen.Item("GENHyperlink_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drGen.Item("GENHyperlink_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drGen.Item("GENHyperlink_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drGen.Item("GENHyperlink_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drGen.Item("GENHyperlink_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drGen.Item("GENHyperlink_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drGen.Item("GENHyperlink_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drGen.Item("GENHyperlink_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf
                '--------------------------------------------------------------------------------
                'End General Style CSS
                '--------------------------------------------------------------------------------


                '--------------------------------------------------------------------------------
                'Begin Event List Style CSS
                '--------------------------------------------------------------------------------
                lstr_Return = lstr_Return & vbCrLf & ".EventListHeader {"
                lstr_Return = lstr_Return & vbCrLf
                ' The event-list classes take their values from the event-list dataset row, using
                ' EVTLISTHeader_ columns here and EVTLISTBody_ columns below.
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drEventList.Item("EVTLISTHeader_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drEventList.Item("EVTLISTHeader_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drEventList.Item("EVTLISTHeader_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drEventList.Item("EVTLISTHeader_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drEventList.Item("EVTLISTHeader_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drEventList.Item("EVTLISTHeader_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drEventList.Item("EVTLISTHeader_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drEventList.Item("EVTLISTHeader_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drEventList.Item("EVTLISTHeader_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drEventList.Item("EVTLISTHeader_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drEventList.Item("EVTLISTHeader_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drEventList.Item("EVTLISTHeader_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drEventList.Item("EVTLISTHeader_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                lstr_Return = lstr_Return & vbCrLf & ".EventListBody {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drEventList.Item("EVTLISTBody_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drEventList.Item("EVTLISTBody_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drEventList.Item("EVTLISTBody_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drEventList.Item("EVTLISTBody_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drEventList.Item("EVTLISTBody_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drEventList.Item("EVTLISTBody_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drEventList.Item("EVTLISTBody_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drEventList.Item("EVTLISTBody_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drEventList.Item("EVTLISTBody_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drEventList.Item("EVTLISTBody_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drEventList.Item("EVTLISTBody_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drEventList.Item("EVTLISTBody_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drEventList.Item("EVTLISTBody_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf
                '--------------------------------------------------------------------------------
                'End Event List Style CSS
                '--------------------------------------------------------------------------------


                '--------------------------------------------------------------------------------
                'Begin Event Calendar Style CSS
                '--------------------------------------------------------------------------------
                lstr_Return = lstr_Return & vbCrLf & ".CalendarTitleStyle {"
                lstr_Return = lstr_Return & vbCrLf
                ' The seven calendar classes all read from the single calendar dataset row, and
                ' each class has its own column prefix.
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALTitle_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALTitle_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALTitle_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALTitle_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALTitle_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALTitle_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALTitle_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALTitle_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALTitle_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALTitle_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALTitle_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALTitle_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALTitle_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' The day-header rule uses CALDayHeader_ columns. The selector names here must
                ' match the required class names in WriteCSSFileOnServer.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarDayHeaderStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALDayHeader_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALDayHeader_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALDayHeader_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALDayHeader_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALDayHeader_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALDayHeader_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALDayHeader_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALDayHeader_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALDayHeader_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALDayHeader_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALDayHeader_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALDayHeader_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALDayHeader_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' Plain calendar days use the CALDay_ prefix.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarDayStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALDay_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALDay_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALDay_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALDay_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALDay_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALDay_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALDay_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALDay_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALDay_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALDay_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALDay_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALDay_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALDay_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' Weekend days use the CALWeekendDay_ prefix.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarWeekendDayStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALWeekendDay_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALWeekendDay_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALWeekendDay_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALWeekendDay_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALWeekendDay_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALWeekendDay_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALWeekendDay_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALWeekendDay_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALWeekendDay_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALWeekendDay_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALWeekendDay_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALWeekendDay_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALWeekendDay_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' Days outside the displayed month use the CALOtherMonthDay_ prefix.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarOtherMonthDayStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALOtherMonthDay_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALOtherMonthDay_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALOtherMonthDay_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALOtherMonthDay_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALOtherMonthDay_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALOtherMonthDay_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALOtherMonthDay_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALOtherMonthDay_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALOtherMonthDay_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALOtherMonthDay_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALOtherMonthDay_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALOtherMonthDay_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALOtherMonthDay_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' The selector is CalendarTodayDayStyle, but its columns use the shorter CALToday_
                ' prefix.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarTodayDayStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALToday_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALToday_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALToday_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALToday_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALToday_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALToday_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALToday_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALToday_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALToday_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALToday_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALToday_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALToday_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALToday_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf

                ' CalendarSelectedDayStyle is the last of the twelve generated classes, and its
                ' closing line break ends the returned text.
                lstr_Return = lstr_Return & vbCrLf & ".CalendarSelectedDayStyle {"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & vbTab & "color: " & drCal.Item("CALSelectedDay_ForeColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "background: " & drCal.Item("CALSelectedDay_BackColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-family: " & drCal.Item("CALSelectedDay_FontFamily").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-style: " & drCal.Item("CALSelectedDay_FontStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-variant: " & drCal.Item("CALSelectedDay_FontVariant").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-weight: " & drCal.Item("CALSelectedDay_FontWeight").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "font-size: " & drCal.Item("CALSelectedDay_FontSize").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-align: " & drCal.Item("CALSelectedDay_TextAlign").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-transform: " & drCal.Item("CALSelectedDay_TextTransformation").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "text-decoration: " & drCal.Item("CALSelectedDay_TextDecoration").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-width: " & drCal.Item("CALSelectedDay_BorderWidth").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-style: " & drCal.Item("CALSelectedDay_BorderStyle").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf & vbTab & "border-color: " & drCal.Item("CALSelectedDay_BorderColor").ToString & " ;"
                lstr_Return = lstr_Return & vbCrLf
                lstr_Return = lstr_Return & vbCrLf & "}"
                lstr_Return = lstr_Return & vbCrLf
                '--------------------------------------------------------------------------------
                'End Event Calendar Style CSS
                '--------------------------------------------------------------------------------

            End If

            ' In override mode this is the downloaded file's text; otherwise it is the
            ' concatenation of all twelve generated rules.
            Return lstr_Return
        Catch ex As Exception
            ' Every failure, whether from the download, the file read or a missing row or column,
            ' passes to the caller.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Produces the final stylesheet, saves it next to the executable and uploads it. The CSSText
    ''' argument is used only outside override mode. Validation failures, network errors and upload
    ''' errors all end in one of the two handlers below, which log the error and show a message
    ''' instead of throwing. The success message appears only if every earlier step completed.
    ''' </summary>
    Private Sub WriteCSSFileOnServer(CSSText As String)
        Try
            ' This URL uses the "WCControls.css" spelling and the same root composition as the
            ' download in GetCSSText.
            Dim lstr_CSSUri As String = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCControls/WCControls.css"
            ' The local copy lives in the application's startup folder, and its file name is also
            ' the name used on the server.
            Dim lstr_CSSLocalPath As String = Application.StartupPath & "\WCControls.css"

            'Create request for CSS file from current system
            Dim loc_wrequest As System.Net.WebRequest = System.Net.WebRequest.Create(lstr_CSSUri)
            ' The served file is requested before the mode is checked, so an unreachable file
            ' raises a WebException and aborts the save even in override mode, where the response
            ' is never read.
            Dim loc_wResponse As System.Net.WebResponse = loc_wrequest.GetResponse()

            'Initialize helper variables
            Dim ls_Content As String = ""
            ' The begin and end markers bound the generated section, so a later save can find and
            ' replace it. The comparisons below are case-insensitive.
            Dim ls_BeginSyvaTixStyles As String = "/* Begin SyvaTix Styles */"
            Dim ls_EndSyvaTixStyles As String = "/* End SyvaTix Styles */"
            ' This marker shows where hand-written CSS belongs. Anything before the begin marker
            ' is carried over on each regeneration.
            Dim ls_CustomCss As String = "/* Place custom CSS styles prior to this point. */"
            Dim ls_CSSContent As String = ""

            ' Override mode publishes the text box content as it stands. The generated CSSText and
            ' the current server file are both ignored.
            If chkOverrideCSS.Checked = True Then 'Just load the overridden CSS

                'Check for required css style classes
                Dim ls_CSSClasses As New ArrayList
                ' These are the same twelve class names that GetCSSText emits, so an override
                ' stylesheet must define every class the generated one would.
                ls_CSSClasses.Add("GeneralHeader")
                ls_CSSClasses.Add("GeneralBody")
                ls_CSSClasses.Add("GeneralHyperlink")
                ls_CSSClasses.Add("EventListHeader")
                ls_CSSClasses.Add("EventListBody")
                ls_CSSClasses.Add("CalendarTitleStyle")
                ls_CSSClasses.Add("CalendarDayHeaderStyle")
                ls_CSSClasses.Add("CalendarDayStyle")
                ls_CSSClasses.Add("CalendarWeekendDayStyle")
                ls_CSSClasses.Add("CalendarOtherMonthDayStyle")
                ls_CSSClasses.Add("CalendarTodayDayStyle")
                ls_CSSClasses.Add("CalendarSelectedDayStyle")

                For Each ls_class As String In ls_CSSClasses
                    ' Contains is an ordinal, case-sensitive substring test. "generalheader"
                    ' fails, while "GeneralHeader" anywhere in the text passes, whether or not it
                    ' appears as a selector. The first missing name stops the save, and the
                    ' general handler reports it.
                    If txtCSS.Text.Contains(ls_class) = False Then
                        Throw New Exception("When overriding the CSS file you must include a " & ls_class & " style class (this is case sensitive).")
                    End If
                Next

                ' The text is used exactly as typed, with no markers added.
                ls_CSSContent = txtCSS.Text

            Else
                'Read data from current CSS file.
                Dim loc_sReader As New IO.StreamReader(loc_wResponse.GetResponseStream(), System.Text.Encoding.Default)
                ' The served stylesheet is decoded with the system's default ANSI code page, but
                ' it is saved below as UTF-8.
                ls_Content = loc_sReader.ReadToEnd()
                loc_sReader.Close()


                ' Both markers must be present to reuse the file's layout. If only one is found,
                ' the file is treated as having no generated section.
                If ls_Content.ToUpper.Contains(ls_BeginSyvaTixStyles.ToUpper) And ls_Content.ToUpper.Contains(ls_EndSyvaTixStyles.ToUpper) Then 'Replace Existing SyvaTix Styles

                    'Find existing custom values
                    Dim li_StyleStartOccurance As Integer = ls_Content.ToUpper.IndexOf(ls_BeginSyvaTixStyles.ToUpper) - 1
                    Dim ls_CustomTop As String = ""

                    ' A marker at index 0 or 1 gives -1 or 0, so nothing before it is kept.
                    If li_StyleStartOccurance <= 0 Then
                        ls_CustomTop = ""
                    Else
                        ' Only the text before the begin marker survives. The old generated
                        ' section and anything after the end marker are replaced.
                        ls_CustomTop = Strings.Left(ls_Content, li_StyleStartOccurance)

                    End If

                    ' The custom-CSS marker is checked across the whole file, not just in the kept
                    ' prefix. If it is found anywhere, it is not added again.
                    If ls_Content.ToUpper.Contains(ls_CustomCss.ToUpper) Then
                        ls_CSSContent = ls_CustomTop & vbCrLf & vbCrLf & ls_BeginSyvaTixStyles & vbCrLf & vbCrLf & CSSText & vbCrLf & vbCrLf & ls_EndSyvaTixStyles
                    Else
                        ' Without the custom marker, one is inserted between the kept prefix and
                        ' the new generated section, so the next save will find it.
                        ls_CSSContent = ls_CustomTop & vbCrLf & vbCrLf & ls_CustomCss & vbCrLf & vbCrLf & ls_BeginSyvaTixStyles & vbCrLf & vbCrLf & CSSText & vbCrLf & vbCrLf & ls_EndSyvaTixStyles

                    End If

                Else 'Create New SyvaTix Styles

                    ' When no generated section exists, the server file's current text is
                    ' discarded. The output is the custom marker immediately followed by the begin
                    ' marker on the same line, then the CSS and the end marker.
                    ls_CSSContent = ls_CustomCss & ls_BeginSyvaTixStyles & vbCrLf & vbCrLf & CSSText & vbCrLf & vbCrLf & ls_EndSyvaTixStyles

                End If
            End If

            'Save the changes locally
            My.Computer.FileSystem.WriteAllText(lstr_CSSLocalPath, ls_CSSContent, False, System.Text.Encoding.UTF8)


            Dim _ftpcomm As New BelreNo.WC_FTPUtilities
            _ftpcomm.EnableSSL = True

            ' For example, an FTP path value of "site" gives "/site/callanix/external/WCControls", and
            ' the full path below becomes "/site/callanix/external/WCControls/WCControls.css". The
            ' value is used between the slashes as it stands.
            Dim ls_CALLANIXExternalServer As String = "/" & WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder & "/callanix/external/WCControls"
            ' The remote file name is taken from the local path, so it is always "WCControls.css"
            ' in the folder built above.
            Dim ls_CALLANIXExternalFullPath As String = ls_CALLANIXExternalServer & "/" & IO.Path.GetFileName(lstr_CSSLocalPath)

            ' The file written just above is uploaded, so the local write must succeed first. A
            ' failure here skips the success message and goes to the general handler.
            _apiFileSystemClient.UploadCALLANIXFile(lstr_CSSLocalPath, ls_CALLANIXExternalFullPath)

            Try
            Catch ex As Exception
                Try
                Catch ex2 As Exception
                    Throw ex2
                End Try
            End Try


            'Save the changes on the web server
            MessageBox.Show("CSS File saved on server.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch inex As Net.WebException
            ' This handler comes first so that network failures, including those from the initial
            ' GetResponse, are caught here rather than by the general Exception handler below.
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = inex.StackTrace
            er.ErrorMessage = inex.Message
            ' An inner exception is optional, so it is stored only when present; otherwise that
            ' field is left unset.
            If inex.InnerException IsNot Nothing Then
                er.InnerException = inex.InnerException.ToString
            End If
            er.FormName = Me.Name
            er.RecordError()
            ' The user sees the exception's own message after a fixed lead-in. The method then
            ' returns normally, so the caller cannot tell that the save failed.
            MessageBox.Show("An error occured while trying to upload your CSS file to the designated web server:  " & vbCrLf & vbCrLf & inex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Everything else is caught here, including the missing-class validation error and
            ' upload failures, with the same logging and message as the network case.
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If
            er.FormName = Me.Name
            er.RecordError()
            ' As with the network handler, the error is shown and logged but not rethrown.
            MessageBox.Show("An error occured while trying to upload your CSS file to the designated web server:  " & vbCrLf & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Turning off the main-contact display also clears the option to hyperlink that contact's
    ''' email. Turning it back on leaves the email option unchecked.
    ''' </summary>
    Private Sub chkShowMainContact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowMainContact.CheckedChanged
        If chkShowMainContact.Checked = False Then
            chkHyperlinkMainContactEmail.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Turning off the representative list also clears the personal-email option for reps,
    ''' following the same one-way rule as the main-contact pair.
    ''' </summary>
    Private Sub chkShowAllReps_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAllReps.CheckedChanged
        If chkShowAllReps.Checked = False Then
            chkShowRepPersonalEmail.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' txtCSS can be edited only while override mode is on, which is also the only mode in which
    ''' WriteCSSFileOnServer reads its text.
    ''' </summary>
    Private Sub chkOverrideCSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideCSS.CheckedChanged
        If chkOverrideCSS.Checked Then
            txtCSS.ReadOnly = False
        Else
            txtCSS.ReadOnly = True
        End If

    End Sub

    ''' <summary>
    ''' Opens a new frmCSSSample instance on each click. Any exception is logged the same way as the
    ''' save errors and shown by message only.
    ''' </summary>
    Private Sub lnkloadSampleCSS_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkloadSampleCSS.LinkClicked
        Try
            Dim frm As New frmCSSSample
            frm.ShowInSelvaTix()
        Catch ex As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
End Class
