' Shows one member profile's referrals. On load it applies default form setup, sets editing limits
' from the user's role access level, fills a total-count box and fills a date-filtered referral
' grid from the database. ProfileID must be set before the form loads, because every query, the
' report and the new-referral form are keyed on mint_ProfileID. Errors in the setup chain are
' rethrown up to the Load handler, which records them through IG_Error and shows a message.
' Buttons re-run the filtered query, export the loaded rows to Excel, open a profile report or
' open a referral insert form for this profile.
Imports BelreNo

Public Class frmProfilesMainReferrals

    ''' <summary>
    ''' Left at 0 if ProfileID is never assigned, so every query would then match ProfileID = 0.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

#Region "Properties"

    Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Catches any exception from GetSetup, GetData or GetProfileReferrals, since each of those
    ''' rethrows. It records the exception's date, user, database, stack and inner exception before
    ''' showing the message.
    ''' </summary>
    Private Sub frmProfilesMainReferrals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            GetSetup()

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Sub

#End Region

#Region "Setup and Get/Set Data"

    ''' <summary>
    ''' Defaults are applied first, then the security level, then the data is loaded, so the grid is
    ''' filled after the controls are locked or disabled.
    ''' </summary>
    Private Sub GetSetup()

        Try
            Dim inv_formsetup As New FormSetUp
            inv_formsetup.ApplyDefaults(Me)

            SetReferralTabSecurity()
            GetData()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Public, so a caller can refresh both the total count and the grid. Any exception passes to
    ''' that caller.
    ''' </summary>
    Public Sub GetData()

        Try
            '-----------------------------------------------------------------------------
            'This routine gets the total number of referrals for this profile and then
            'calls the GetProfileReferrals routine to fill the referrals grid.
            '-----------------------------------------------------------------------------

            Dim inv_adaptor As New IG_Data("")
            Dim lstr_Count As String

            ' The count ignores the date pickers, so the total can be larger than the number of
            ' rows in the grid. The scalar result is turned into text for the box.
            lstr_Count = inv_adaptor.ExecuteScalarCommand("Select Count(*) From MemberReferrals Where ProfileID = " & mint_ProfileID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing).ToString()
            txtTotalReferrals.Text = lstr_Count
            inv_adaptor.Dispose()

            GetProfileReferrals()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub GetProfileReferrals()

        Try
            Dim lstr_FilterStartDate As String
            Dim lstr_FilterEndDate As String
            Dim inv_adaptor As IG_Data
            Dim lstr_SQL As String

            ' Only the date part of each picker is kept. It is formatted with the current
            ' culture's short date and quoted, so the database receives it as a date literal.
            lstr_FilterStartDate = "'" & dteReferralStartDate.Value.ToShortDateString & "'"
            lstr_FilterEndDate = "'" & dteReferralEndDate.Value.ToShortDateString & "'"

            ' Cleared first so that repeated refreshes replace the rows instead of appending to
            ' them.
            DsReferrals1.Clear()
            inv_adaptor = New IG_Data("")
            ' BETWEEN includes both ends, with the newest referrals first. For a start of 1/1 and
            ' an end of 1/31, rows dated 1/31 at midnight are included.
            lstr_SQL = "Select * From ReferralSummary WHERE ProfileID = " & mint_ProfileID.ToString & " AND (ReferralDate Between " & lstr_FilterStartDate & " AND " & lstr_FilterEndDate & ") Order By ReferralDate DESC"
            ' Fills only the first table of DsReferrals1, which is the table the export sends.
            inv_adaptor.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsReferrals1.Tables(0))
            inv_adaptor.Dispose()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

#End Region

#Region "Button Events"

    ''' <summary>
    ''' Re-runs only the date-filtered grid query. The total-count box is not refreshed.
    ''' </summary>
    Private Sub cmdReferralDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReferralDetails.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            GetProfileReferrals()
        Catch ex As Exception
            Dim inv_Error As New IG_Error
            inv_Error.ErrorDate = DateTime.Now.ToString
            inv_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            inv_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            inv_Error.StackTrace = ex.StackTrace
            inv_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                inv_Error.InnerException = ex.InnerException.ToString
            End If
            inv_Error.FormName = Me.Name
            inv_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' Placed after the Try block, so the cursor is restored whether or not the query failed.
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "MenuItems Routines"

    Private Sub cmdExcelReferrals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelReferrals.Click
        '-----------------------------------------------------------------------------
        'This routine sends a dataset to the excel export
        '-----------------------------------------------------------------------------

        Dim exp As New IG_ExcelExport

        ' Exports whatever rows are loaded at that moment, which means the current date-filtered
        ' set.
        exp.CreateExcelFile(DsReferrals1, "MemberReferrals")

        exp = Nothing

    End Sub

#End Region

#Region "General Routines"

    Private Sub SetReferralTabSecurity()
        '-----------------------------------------------------------------------------
        'This routine sets the security levels for the Member Referral tab
        '-----------------------------------------------------------------------------

        Dim l_BusSecurity As New IG_UserSecurity

        'Get the security level for this tab
        Select Case l_BusSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Referrals Tab")

            Case 0      'No access - shouldn't be able to get here because tab should be disabled

            ' Read-only users lose both the refresh button and the new-referral button, and every
            ' reachable text box is locked.
            Case 1      'Read-only access
                cmdReferralDetails.Enabled = False
                cmdNewReferral.Enabled = False
                MakeTextBoxesReadOnly()

            Case 2      'Full update access
                'No security changes

        End Select

    End Sub

    ''' <summary>
    ''' Walks only the form's top-level controls and their direct children. A text box nested two
    ''' containers deep, for example inside a panel within a group box, stays editable.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        '-----------------------------------------------------------------------------
        'This routine locks all text boxes from being edited
        '-----------------------------------------------------------------------------
        Dim l_int As Integer = 0

        While l_int <= Me.Controls.Count - 1

            If TypeOf Me.Controls(l_int) Is TextBox Then
                CType(Me.Controls(l_int), TextBox).ReadOnly = True
            Else
                For Each objCTRL As Control In Me.Controls(l_int).Controls
                    If TypeOf objCTRL Is TextBox Then
                        CType(objCTRL, TextBox).ReadOnly = True
                    End If
                Next
            End If
            l_int = l_int + 1
        End While

    End Sub

#End Region

    Private Sub cmdReferralReport_Click(sender As Object, e As EventArgs) Handles cmdReferralReport.Click
        Dim l_Values As New ArrayList
        Dim l_Report As String
        ' The upper bound of 2 gives three slots: the parameter name, an empty second entry and
        ' the value.
        Dim l_Parameter(2) As Object

        l_Report = "\Reports\Referral_IndividualSummaryReport.rpt"

        l_Parameter(0) = "Profile ID"
        l_Parameter(1) = ""
        l_Parameter(2) = mint_ProfileID
        ' Each report parameter is one such three-slot array added to the list. This report takes
        ' only the profile ID.
        l_Values.Add(l_Parameter)

        WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(l_Report, l_Values)

    End Sub

    Private Sub cmdNewReferral_Click(sender As Object, e As EventArgs) Handles cmdNewReferral.Click
        Dim frmAct As frmReferralInsert
        Dim cls_ProfileData As IG_Profile

        Me.Cursor = Cursors.WaitCursor

        frmAct = New frmReferralInsert
        cls_ProfileData = New IG_Profile
        ' The new form is hosted inside the open form named frmMain.
        frmAct.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")

        frmAct.txtProfileID.Text = mint_ProfileID.ToString
        ' The new form receives both the ID and the profile's looked-up name, so it opens already
        ' tied to this profile.
        frmAct.txtProfileName.Text = cls_ProfileData.GetProfileName(mint_ProfileID)
        frmAct.WindowState = FormWindowState.Maximized

        frmAct.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

End Class
