' Loads a set of web-site display preferences from the database into bound datasets and lets the
' user edit and save them. It also lets the user supply custom CSS for the site. On load, GetSetUp
' fills the font, border-style, directory-format and revenue-item lists, then GetDatabaseValues
' reads the data in. On save, cmdSave_Click checks any overriding CSS, then UpdateWebSettings
' writes each dataset back, reloads them and writes the CSS text to the server. The data adapters
' share SqlConnection1, which each load or save step closes in its Finally block. The colour and
' font context menus keep the text box that opened them in a field, and the menu item clicks then
' use it.
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Partial Public Class frmWebPreferences
    Inherits WC_WindowsForm

    Private Sub frmPortalSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All setup and data loading runs here, once, when the form first loads.
        GetSetUp()

    End Sub
    ''' <summary>
    ''' Doing this so we can refresh the text on the Business Connect screen if it's open
    ''' </summary>
    Private Sub frmPortalSettings_Close(sender As Object, e As EventArgs) Handles Me.Closed

        ' Looks through every open form of the application. Each one whose Name is exactly
        ' "frmBusinessConnect" is told to rebuild its status message, so it shows any settings
        ' just saved here.
        For Each childForm In (WC_WindowsFormApplication.ApplicationInstance.OpenForms())
            If childForm.Name = "frmBusinessConnect" Then
                DirectCast(childForm, frmBusinessConnect).GetStatusMessage()
            End If
        Next
        ' Releases the form's resources after the Closed event has been handled.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        'gets IT setup values and putting in context menus to pick up color and font

        SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

        Dim objFormSetup As New Belbenix.FormSetUp
        ' Form defaults are applied before any list is filled or any data is bound.
        objFormSetup.ApplyDefaults(Me)
        Dim objIGWebUtilities As New Belbenix.IG_WebUtilities
        ' The root folder is kept in a field for use by other members of this class.
        mstr_WebsiteRootFolder = objIGWebUtilities.GetWebsiteRootFolder()
        ' The choice lists are filled before GetDatabaseValues, so the dropdowns already hold
        ' their entries when the bound values arrive.
        GetFontFamily()
        GetDirectoryFormats()
        GetBorderStyles()
        GetDatabaseValues()

        'Update CSS File
        txtCSS.Text = GetCSSText()


        ' All nine colour boxes share one context menu. Its Popup handler records which box opened
        ' it, so the chosen colour goes back to that box.
        txtWMForeColor.ContextMenu = mnuColorLookUp
        txtWMBackColor.ContextMenu = mnuColorLookUp
        txtWMBorderColor.ContextMenu = mnuColorLookUp
        txtWBMenuStyleForeColor.ContextMenu = mnuColorLookUp
        txtWMMenuStyleBackColor.ContextMenu = mnuColorLookUp
        txtWMMenuStyleBorderColor.ContextMenu = mnuColorLookUp
        txtWMHoverStyleForeColor.ContextMenu = mnuColorLookUp
        txtWMHoverStyleBackColor.ContextMenu = mnuColorLookUp
        txtWMHoverStyleBorderColor.ContextMenu = mnuColorLookUp

    End Sub
    ''' <summary>
    ''' GetRevenueItems must run before GetWebSettingsData. That method sets
    ''' ddGlobalSHItemNum.SelectedValue, which can only match an item once the dropdown's data
    ''' source is loaded.
    ''' </summary>
    Private Sub GetDatabaseValues()
        '*********************************************************************
        'Populate Revenue Items
        '*********************************************************************
        GetRevenueItems()

        '*********************************************************************
        'Get General Style Data
        '*********************************************************************
        GetGeneralStyleData()

        '*********************************************************************
        'Get  Event List Style Data
        '*********************************************************************
        GetEventListStyleData()

        '*********************************************************************
        'Get  Event Calendar Style Data
        '*********************************************************************
        GetEventCalendarStyleData()

        '*********************************************************************
        'Get  Web Settings Data
        '*********************************************************************
        GetWebSettingsData()

        '*********************************************************************
        'Get  Web Menu Style Data
        '*********************************************************************
        GetWebMenuStyleSettingsData()

        'Update the CSS Text
        If Not chkOverrideCSS.Checked Then
            ' The CSS text is rebuilt only when the override box is unchecked, so hand-edited CSS
            ' in txtCSS is kept when the data reloads.
            txtCSS.Text = GetCSSText()
        End If

    End Sub
    ''' <summary>
    ''' Saves run in a fixed order: general, event list, event calendar, then web settings (which
    ''' also saves the menu style). If any save throws, the later saves, the message and the CSS
    ''' write are skipped, and the exception reaches cmdSave_Click.
    ''' </summary>
    Private Sub UpdateWebSettings()

        SaveGeneralStyleChanges()
        SaveEventListStyleChanges()
        SaveEventCalendarStyleChanges()
        SaveWebSettingsChanges()

        ' Shown before the reload and the CSS write, so it appears even though those steps are
        ' still to come.
        MessageBox.Show("Web Preferences Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'sets values on controls in the event they are changed but not saved
        GetDatabaseValues()

        'Replaces the CSS file on the server with the CSS text on the UI
        WriteCSSFileOnServer(txtCSS.Text)

        ' After the file is written, the box is reset to the generated CSS text.
        txtCSS.Text = GetCSSText()

    End Sub
    Private Sub SaveGeneralStyleChanges()
        Try
            ' Commits any edit still pending in a bound control to its row. Without this, the last
            ' field typed in would not count in HasChanges and would not be saved.
            Me.BindingContext(DsWebPreferencesGeneralStyle1, "WebPreferences").EndCurrentEdit()
            If DsWebPreferencesGeneralStyle1.HasChanges Then
                ' The adapter sends only the rows added, changed or deleted since the last fill,
                ' and is skipped when nothing changed.
                daGeneralStyle.Update(DsWebPreferencesGeneralStyle1, "WebPreferences")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection if the adapter left it open, on success or failure.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetRevenueItems()
        Dim objWC_RevenueItemManager As New WC_RevenueItemManager
        ' A Nothing result is turned into an empty list, so the Where filter below never runs on
        ' Nothing.
        Dim revenueItems As List(Of WC_RevenueItem) = objWC_RevenueItemManager.GetActiveRevenueItems(True)
        If revenueItems Is Nothing Then
            revenueItems = New List(Of WC_RevenueItem)
        End If

        Try
            ddGlobalSHItemNum.DisplayMember = "ItemName"
            ddGlobalSHItemNum.ValueMember = "ItemNum"
            ' Only items whose TaxType is False are offered. SelectedIndex -1 then clears the
            ' automatic first selection, so nothing is chosen until GetWebSettingsData sets the
            ' saved item.
            ddGlobalSHItemNum.DataSource = revenueItems.Where(Function(x) x.TaxType = False).ToList
            ddGlobalSHItemNum.SelectedIndex = -1
        Catch ex As Exception

        End Try


    End Sub
    Private Sub GetGeneralStyleData()
        Try
            'General Style Data
            DsWebPreferencesGeneralStyle1.Clear()
            ' Clearing first means a reload after saving shows only what the database now holds,
            ' rather than rows left from the earlier fill.
            daGeneralStyle.Fill(DsWebPreferencesGeneralStyle1)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub SaveEventListStyleChanges()
        Try
            Me.BindingContext(DsWebPreferencesEventListStyle1, "WebPreferences").EndCurrentEdit()
            If DsWebPreferencesEventListStyle1.HasChanges Then
                daEventListStyle.Update(DsWebPreferencesEventListStyle1, "WebPreferences")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetEventListStyleData()
        Try
            'Event List Style Data
            DsWebPreferencesEventListStyle1.Clear()
            ' Same clear-then-fill pattern as the general style data, for the event list dataset.
            daEventListStyle.Fill(DsWebPreferencesEventListStyle1)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub SaveEventCalendarStyleChanges()
        Try
            Me.BindingContext(DsWebPreferencesEventCalendarStyle1, "WebPreferences").EndCurrentEdit()
            If DsWebPreferencesEventCalendarStyle1.HasChanges Then
                daEventCalendarStyle.Update(DsWebPreferencesEventCalendarStyle1, "WebPreferences")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetEventCalendarStyleData()
        Try
            'Calendar Style Data
            DsWebPreferencesEventCalendarStyle1.Clear()
            ' Same clear-then-fill pattern, for the calendar dataset.
            daEventCalendarStyle.Fill(DsWebPreferencesEventCalendarStyle1)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub GetWebMenuStyleSettingsData()
        'Get Web Menu Style data into table
        Try
            Dim objIGData As New IG_Data("")
            ' Reads only the first WebMenuStyle row, through its own data object rather than
            ' SqlConnection1. The object is disposed only when Fill succeeds.
            objIGData.GetDataAdapter("Select top 1 * From WebMenuStyle", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebMenuStyle.WebMenuStyle)
            objIGData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetWebSettingsData()

        Try
            'Web Settings Data
            DsWebSettings1.Clear()
            daWebSettings.Fill(DsWebSettings1)

            Dim objWebSettingsManager As New WC_WebSettingsManager
            Dim webSettingsList As New List(Of WC_WebSettings)
            ' Only the first entry in the returned list is used. An empty list leaves the three
            ' controls as they were.
            webSettingsList = objWebSettingsManager.GetWebSettingsList("")
            If webSettingsList.Count > 0 Then
                chkGlobalSH.Checked = webSettingsList(0).ECOM_EnableGlobalSH
                txtGlobalSHFormula.Text = webSettingsList(0).ECOM_GlobalSHFormula
                chkeComAdvancedDetailPage.Checked = webSettingsList(0).ECOM_EnableAdvancedDetailPage
                ' An item number of 0 or less means none was chosen, so the dropdown stays cleared
                ' at index -1.
                If webSettingsList(0).ECOM_GlobalSHItemNum > 0 Then
                    ddGlobalSHItemNum.SelectedValue = webSettingsList(0).ECOM_GlobalSHItemNum
                End If
            End If
        Catch ex As Exception
            ' Rethrows with the original stack trace; the Finally still closes the connection.
            Throw
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub SaveWebSettingsChanges()
        Try
            Me.BindingContext(DsWebSettings1, "WebSettings").EndCurrentEdit()
            If DsWebSettings1.HasChanges Then
                daWebSettings.Update(DsWebSettings1, "WebSettings")
            End If

            ' NewItemNum stays 0 when nothing is selected or the value doesn't parse. That 0
            ' matches the "none" case that GetWebSettingsData skips on reload. For example, a
            ' selected value of 12 becomes "12", which parses back to 12.
            Dim NewItemNum As Integer = 0
            If ddGlobalSHItemNum.SelectedIndex > -1 Then
                Integer.TryParse(CStr(ddGlobalSHItemNum.SelectedValue), NewItemNum)
            End If

            Dim webSettingsManger As New WC_WebSettingsManager
            ' The row ID comes from the first WebSettings row, so this step needs that table to
            ' hold at least one row, or Rows(0) throws.
            webSettingsManger.UpdateGlobalSHValues(chkGlobalSH.Checked, txtGlobalSHFormula.Text, CType(DsWebSettings1.Tables("WebSettings").Rows(0).Item("ID"), Integer), _
                NewItemNum)

            webSettingsManger.UpdateAdvancedDetailPage(chkeComAdvancedDetailPage.Checked, CType(DsWebSettings1.Tables("WebSettings").Rows(0).Item("ID"), Integer))

            ' Pushes the pending edit from the binding source into the menu style table before the
            ' adapter writes it. Unlike the other saves, Update runs here without a HasChanges
            ' check.
            WebMenuStyleBindingSource.EndEdit()
            daWebMenuStyle.Update(DsWebMenuStyle.WebMenuStyle)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Answer As DialogResult

        Cursor = Cursors.WaitCursor
        ' The dialog result is compared as the text "Yes". Any other answer skips straight to
        ' resetting the cursor.
        If MessageBox.Show("Are you sure you want to save the Settings?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            'Override
            If chkOverrideCSS.Checked Then
                Answer = MessageBox.Show("Warning:  Do not override your CSS file unless you have experience in directly editing CSS files.  Any changes saved will be immediately reflected on your website.  Do you wish to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If Answer = DialogResult.Yes Then

                    ' These are the class names the custom CSS must contain, checked in this
                    ' order. For example, text without "CalendarTodayDayStyle" shows the message
                    ' naming that class and stops without saving anything.
                    Dim listOfFormattingClasses As New ArrayList
                    listOfFormattingClasses.Add("GeneralHeader")
                    listOfFormattingClasses.Add("GeneralBody")
                    listOfFormattingClasses.Add("GeneralHyperlink")
                    listOfFormattingClasses.Add("EventListHeader")
                    listOfFormattingClasses.Add("EventListBody")
                    listOfFormattingClasses.Add("CalendarTitleStyle")
                    listOfFormattingClasses.Add("CalendarDayHeaderStyle")
                    listOfFormattingClasses.Add("CalendarDayStyle")
                    listOfFormattingClasses.Add("CalendarWeekendDayStyle")
                    listOfFormattingClasses.Add("CalendarOtherMonthDayStyle")
                    listOfFormattingClasses.Add("CalendarTodayDayStyle")
                    listOfFormattingClasses.Add("CalendarSelectedDayStyle")

                    'check to see if they are there
                    For Each formattingClass As String In listOfFormattingClasses
                        ' Contains is a case-sensitive substring test, so a class name found
                        ' anywhere in the text passes, including inside a comment or a longer
                        ' name.
                        If Not txtCSS.Text.Contains(formattingClass) Then
                            MessageBox.Show("When overriding the CSS file you must include a " & formattingClass & " style class (this is case sensitive).", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Cursor = Cursors.Default
                            Exit Sub
                        End If

                    Next

                Else
                    ' Declining the warning leaves without saving and restores the cursor.
                    Cursor = Cursors.Default
                    Exit Sub
                End If

            End If
            ' Reached when the override box is unchecked, or when it is checked, the warning was
            ' accepted and every required class was found.
            UpdateWebSettings()
        End If
        Cursor = Cursors.Default
    End Sub


    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        ' Closing raises the Closed handler, which refreshes any open business connect form. Edits
        ' not yet saved are not written by either the Done or the Cancel button.
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub mnuFontLookUp_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFontLookUp.Popup
        ' Records the text box the menu was opened on, so the font menu item knows which box to
        ' fill.
        mobj_FontTextBoxToPopulate = CType(mnuFontLookUp.SourceControl, TextBox)
    End Sub

    Private Sub mnuColorLookUp_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuColorLookUp.Popup
        ' Same as the font menu, for colour boxes.
        mobj_ColorTextBoxToPopulate = CType(mnuColorLookUp.SourceControl, TextBox)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        FontDialog1.ShowDialog()
        ' The dialog result is not checked, so cancelling still writes the dialog's current font
        ' name into the box.
        mobj_FontTextBoxToPopulate.Text = FontDialog1.Font.Name
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ColorDialog1.ShowDialog()
        ' ToHtml gives a colour's name when it is a known named colour, and otherwise a hex string
        ' such as #FF0000.
        mobj_ColorTextBoxToPopulate.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub
    Private Sub GetBorderStyles()
        Try
            'hover style border style
            ddHoverStyleBorderStyle.Items.Add("")
            ddMenuStyleBorderStyle.Items.Add("")
            ddBorderStyle.Items.Add("")
            ddHoverStyleBorderStyle.Items.Add("Solid")
            ddMenuStyleBorderStyle.Items.Add("Solid")
            ddBorderStyle.Items.Add("Solid")
            ddHoverStyleBorderStyle.Items.Add("Solid")
            ddMenuStyleBorderStyle.Items.Add("Solid")
            ddBorderStyle.Items.Add("Solid")
            ddHoverStyleBorderStyle.Items.Add("Dotted")
            ddMenuStyleBorderStyle.Items.Add("Dotted")
            ddBorderStyle.Items.Add("Dotted")
            ddHoverStyleBorderStyle.Items.Add("Dashed")
            ddMenuStyleBorderStyle.Items.Add("Dashed")
            ddBorderStyle.Items.Add("Dashed")
            ddHoverStyleBorderStyle.Items.Add("Groove")
            ddMenuStyleBorderStyle.Items.Add("Groove")
            ddBorderStyle.Items.Add("Groove")
            ddHoverStyleBorderStyle.Items.Add("Inset")
            ddMenuStyleBorderStyle.Items.Add("Inset")
            ddBorderStyle.Items.Add("Inset")
            ddHoverStyleBorderStyle.Items.Add("None")
            ddMenuStyleBorderStyle.Items.Add("None")
            ddBorderStyle.Items.Add("None")
            ddHoverStyleBorderStyle.Items.Add("NotSet")
            ddMenuStyleBorderStyle.Items.Add("NotSet")
            ddBorderStyle.Items.Add("NotSet")
            ddHoverStyleBorderStyle.Items.Add("OutSet")
            ddMenuStyleBorderStyle.Items.Add("OutSet")
            ddBorderStyle.Items.Add("OutSet")
            ddHoverStyleBorderStyle.Items.Add("Ridge")
            ddMenuStyleBorderStyle.Items.Add("Ridge")
            ddBorderStyle.Items.Add("Ridge")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetFontFamily()
        ' A blank entry goes first in each font list, so a font can be left unset.
        ddGSHeaderFontFamily.Items.Add("")
        ddGSHeaderFontFamily.Items.Add("")
        ddGSBodyFontFamily.Items.Add("")
        ddECSTitleFontFamily.Items.Add("")
        ddECSDayHeaderFontFamily.Items.Add("")
        ddECSDayFontFamily.Items.Add("")
        ddECSWeekendDayFontFamily.Items.Add("")
        ddECSOtherMonthDayFontFamily.Items.Add("")
        ddECSTodayFontFamily.Items.Add("")
        ddECSSelectedDayFontFamily.Items.Add("")
        ddELSHeaderFontFamily.Items.Add("")
        ddELSBodyFontFamily.Items.Add("")
        ddGSHyperlinkFontFamily.Items.Add("")
        ddMessageFont.Items.Add("")
        ddFontNameTextBox.Items.Add("")
        ddMenuStyleFontName.Items.Add("")
        ddHoverStyleFontName.Items.Add("")

        Dim family As FontFamily

        ' FontFamily.Families returns the font families installed on this machine, so the lists
        ' vary from one PC to another.
        Dim families() As FontFamily = FontFamily.Families
        For Each family In families
            ddGSHeaderFontFamily.Items.Add(family.Name)
            ddGSBodyFontFamily.Items.Add(family.Name)
            ddECSTitleFontFamily.Items.Add(family.Name)
            ddECSDayHeaderFontFamily.Items.Add(family.Name)
            ddECSDayFontFamily.Items.Add(family.Name)
            ddECSWeekendDayFontFamily.Items.Add(family.Name)
            ddECSOtherMonthDayFontFamily.Items.Add(family.Name)
            ddECSTodayFontFamily.Items.Add(family.Name)
            ddECSSelectedDayFontFamily.Items.Add(family.Name)
            ddELSHeaderFontFamily.Items.Add(family.Name)
            ddELSBodyFontFamily.Items.Add(family.Name)
            ddGSHyperlinkFontFamily.Items.Add(family.Name)
            ddMessageFont.Items.Add(family.Name)
            ddFontNameTextBox.Items.Add(family.Name)
            ddMenuStyleFontName.Items.Add(family.Name)
            ddHoverStyleFontName.Items.Add(family.Name)
        Next family
    End Sub

    Private Sub GetDirectoryFormats()
        'Add Possible Directory Formats
        Dim row1 As DataRow = dsDirectoryFormats.Tables(0).NewRow()
        row1.Item(0) = "Double Wide Format 1"
        row1.Item(1) = 0
        dsDirectoryFormats.Tables(0).Rows.Add(row1)

        Dim row2 As DataRow = dsDirectoryFormats.Tables(0).NewRow()
        row2.Item(0) = "Double Wide Format 2"
        row2.Item(1) = 1
        dsDirectoryFormats.Tables(0).Rows.Add(row2)

        Dim row3 As DataRow = dsDirectoryFormats.Tables(0).NewRow()
        row3.Item(0) = "Single Column, Member Logo Centered"
        row3.Item(1) = 2
        dsDirectoryFormats.Tables(0).Rows.Add(row3)
    End Sub


End Class
