' Finds and opens the custom report for the MDI child currently on screen. The helper functions
' take the active child to be a visible, maximized MDI child, and read its name and the selected
' tab of its top-level TabControl. The two path builders combine these into file names under the
' Reports\Custom folder beside the executable. OpenQuickReport tries a per-user file first, falls
' back to a shared one, and passes the active form's profile ID to the report viewer.
Imports System.Globalization
Imports System.Threading

Public Class IG_QuickReports
    Public Sub New()
        'Ensure application runs in english US culture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' For example, user jsmith with frmProfilesMain maximized on tab General first looks for
    ''' QR_jsmith_frmProfilesMain_General.rpt and then for QR_frmProfilesMain_General.rpt; if
    ''' neither exists, a message box is shown instead.
    ''' </summary>
    Public Sub OpenQuickReport(ByVal MDICOntainer As System.Windows.Forms.Form, ByVal Username As String)
        Try
            Dim QuickReportPath As String
            Dim OpenQuickReport As Boolean = False
            QuickReportPath = GetQuickReportPathWithUserName(MDICOntainer, Username)

            Dim FI As New System.IO.FileInfo(QuickReportPath)
            If FI.Exists = True Then
                OpenQuickReport = True
            Else
                QuickReportPath = GetQuickReportPathNoUserName(MDICOntainer)
                Dim FI2 As New System.IO.FileInfo(QuickReportPath)
                If FI2.Exists = True Then
                    OpenQuickReport = True
                End If
            End If

            If OpenQuickReport Then
                Dim zReportParamsList As New ArrayList
                ' Each parameter is a three-element array of name, an empty second entry and
                ' value. The profile ID comes from txtProfileID, so the active child must be a
                ' frmProfilesMain holding numeric text, or the cast or CInt throws.
                Dim zReportParamItem(2) As Object
                zReportParamItem(0) = "ProfileID"
                zReportParamItem(1) = ""
                zReportParamItem(2) = CInt(CType(GetActiveFormObject(MDICOntainer), frmProfilesMain).txtProfileID.Text)
                zReportParamsList.Add(zReportParamItem)
                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(QuickReportPath, zReportParamsList, , CInt(CType(GetActiveFormObject(MDICOntainer), frmProfilesMain).txtProfileID.Text))
            Else
                MessageBox.Show("There is no Quick Report Available", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Function GetQuickReportPathNoUserName(ByVal MDIContainer As System.Windows.Forms.Form) As String
        Try
            Dim QuickReportPath As String = ""
            Dim FormName As String = GetActiveFormName(MDIContainer)
            Dim TabText As String = GetActiveTabText(MDIContainer)
            ' When no tab text is found, the tab part and its underscore are left out, giving
            ' QR_<form>.rpt.
            QuickReportPath = System.Windows.Forms.Application.StartupPath & "\Reports\Custom\QR_" & FormName
            If TabText <> "" Then
                QuickReportPath = QuickReportPath & "_" & TabText
            End If
            QuickReportPath = QuickReportPath & ".rpt"
            Return QuickReportPath
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetQuickReportPathWithUserName(ByVal MDIContainer As System.Windows.Forms.Form, ByVal Username As String) As String
        Try
            Dim QuickReportPath As String = ""
            Dim FormName As String = GetActiveFormName(MDIContainer)
            Dim TabText As String = GetActiveTabText(MDIContainer)
            QuickReportPath = System.Windows.Forms.Application.StartupPath & "\Reports\Custom\QR_" & Username & "_" & FormName
            If TabText <> "" Then
                QuickReportPath = QuickReportPath & "_" & TabText
            End If
            QuickReportPath = QuickReportPath & ".rpt"
            Return QuickReportPath
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Every visible maximized child is checked and the last one found wins; with none, the name is
    ''' empty and the path builders still produce a name such as QR_.rpt.
    ''' </summary>
    Public Function GetActiveFormName(ByVal MDIContainer As System.Windows.Forms.Form) As String
        Dim ActiveFormName As String = ""
        Dim SubForm As System.Windows.Forms.Form
        Try
            For Each SubForm In MDIContainer.MdiChildren
                If SubForm.Visible = True And SubForm.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                    ActiveFormName = SubForm.Name
                End If
            Next
            Return ActiveFormName
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetActiveTabText(ByVal MDIContainer As System.Windows.Forms.Form) As String
        Dim ActiveTabText As String = ""
        Dim SubForm As System.Windows.Forms.Form
        Try
            For Each SubForm In MDIContainer.MdiChildren
                If SubForm.Visible = True And SubForm.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                    ' Only controls placed directly on the form are searched, not those inside
                    ' panels or other containers, and the last TabControl found supplies the text.
                    For Each ctrl As System.Windows.Forms.Control In SubForm.Controls
                        If TypeOf ctrl Is System.Windows.Forms.TabControl Then

                            ActiveTabText = CType(ctrl, System.Windows.Forms.TabControl).SelectedTab.Text
                        End If
                    Next
                End If
            Next
            Return ActiveTabText
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the first visible maximized child, or Nothing when there is none.
    ''' </summary>
    Public Function GetActiveFormObject(ByVal MDIContainer As System.Windows.Forms.Form) As System.Windows.Forms.Form
        Dim ActiveFormName As String = ""
        Dim SubForm As System.Windows.Forms.Form
        Try
            For Each SubForm In MDIContainer.MdiChildren
                If SubForm.Visible = True And SubForm.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                    Return SubForm
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
