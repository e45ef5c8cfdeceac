#Region "Imports"

Imports System.Threading.Tasks
Imports Telerik.Windows.Controls
Imports BelreNo
Imports BeltaNo
Imports ElsaRo
Imports TeltaTia

#End Region


Partial Public Class ucMainMenu
    Inherits WC_UserControl

#Region "Main Menu Events and Proprties"

    ''' <summary>
    ''' Maps a menu item's caption to its security element number. The caption has to equal one of
    ''' these strings. A caption with no case here leaves SecurityElement as it was, so a renamed
    ''' menu item silently loses its mapping.
    ''' </summary>
    Private Sub SetMenuSecurityElement(ByVal MenuItem As WC_MenuItem)
        'Rudimentary imlmentation of menu security. Most of the logic found in the reporting module.
        'This is a set of If's in callled from within the Menu load with each menu item is passed to the set, the that determines if that function has been created yet in the WC_SecurityElement
        'Returns the number associated with the function tied to the menu item in the Win App
        Select Case MenuItem.Header
            ' Only the first matching Case runs, so a caption listed twice only ever gets the
            ' number from its first entry.
            Case "Profiles"
                MenuItem.SecurityElement = 0
                'this case should never happen. the profile menu is the window search window
            Case "Contacts"
                MenuItem.SecurityElement = 25
            Case "Tasks"
                MenuItem.SecurityElement = 27
            Case "Events"
                MenuItem.SecurityElement = 28
            Case "Committees"
                MenuItem.SecurityElement = 29
            Case "Revenue"
                MenuItem.SecurityElement = 30
            Case "Reports"
                MenuItem.SecurityElement = 34
            Case "Communication"
                MenuItem.SecurityElement = 35
            Case "Admin"
                MenuItem.SecurityElement = 57
            Case "New Organization Profile Wizard"
                MenuItem.SecurityElement = 24
            Case "Drop Members"
                MenuItem.SecurityElement = 23
            Case "Credit Card Payment Processing"
                MenuItem.SecurityElement = 31
                'Profile Submenu
            Case "Profile Reports"
                MenuItem.SecurityElement = 79
            Case "Member Reports"
                MenuItem.SecurityElement = 80
            Case "Referral Reports"
                MenuItem.SecurityElement = 81
            Case "Contact Reports"
                MenuItem.SecurityElement = 82
            Case "Task Reports"
                MenuItem.SecurityElement = 83
            Case "Event Reports"
                MenuItem.SecurityElement = 84
            Case "Committee Reports"
                MenuItem.SecurityElement = 85
            Case "Revenue Reports"
                MenuItem.SecurityElement = 86
                'Report Submenu
            Case "Web Reports"
                MenuItem.SecurityElement = 87
            Case "Admin Reports"
                MenuItem.SecurityElement = 92
            Case "Custom Reports"
                MenuItem.SecurityElement = 93
            Case "Summary Statistics"
                MenuItem.SecurityElement = 94
            Case "Query Tool"
                MenuItem.SecurityElement = 103
            Case "Report Writer"
                MenuItem.SecurityElement = 95
            Case "Data Dictionary"
                MenuItem.SecurityElement = 96
            Case "Update Reports"
                MenuItem.SecurityElement = 97
            Case "Upload Custom Report"
                MenuItem.SecurityElement = 98
                'Communication Submenu
            Case "BelbeNix Messenger"
                MenuItem.SecurityElement = 36
            Case "Send Mass Communication"
                MenuItem.SecurityElement = 37
            Case "Message Status"
                MenuItem.SecurityElement = 38
            Case "Send Fax"
                MenuItem.SecurityElement = 39
            Case "Fax Status"
                MenuItem.SecurityElement = 40
                'Web Submenu
            Case "Web"
                MenuItem.SecurityElement = 44
            Case "HTML Editor"
                MenuItem.SecurityElement = 56
            ' The Beta and non-Beta captions share one number, so dropping the "(Beta)" suffix
            ' does not change the item's access.
            Case "Web Content Management (Beta)", "Web Content Management"
                MenuItem.SecurityElement = 41
            Case "Web Input (Beta)", "Web Input"
                MenuItem.SecurityElement = 42
            Case "Web Template Manager (Beta)", "Web Template Manager"
                MenuItem.SecurityElement = 43
                'Admin Submenu
            Case "Association Info"
                MenuItem.SecurityElement = 58
            Case "Manage Users"
                MenuItem.SecurityElement = 59
            Case "Custom Fields"
                MenuItem.SecurityElement = 75
            Case "Set Preferences"
                MenuItem.SecurityElement = 76
            Case "Download Core Data"
                MenuItem.SecurityElement = 77
            Case "Encryption Tool"
                MenuItem.SecurityElement = 78
                'Downloads
            Case "Directory"
                MenuItem.SecurityElement = 88
            Case "Referrals"
                MenuItem.SecurityElement = 89
            Case "Events"
                MenuItem.SecurityElement = 90
            Case "Communications"
                MenuItem.SecurityElement = 91
                'Web Dashboard Items
            Case "Browse Directory Web Components"
                MenuItem.SecurityElement = 45
            Case "Browse Calendar Web Components"
                MenuItem.SecurityElement = 46
            Case "Browse E-News Web Components"
                MenuItem.SecurityElement = 47
            Case "Web Files Manager"
                MenuItem.SecurityElement = 48
            Case "News Articles"
                MenuItem.SecurityElement = 49
            Case "Alerts"
                MenuItem.SecurityElement = 50
            Case "Surveys"
                MenuItem.SecurityElement = 51
            Case "Business Connect Requests"
                MenuItem.SecurityElement = 52
            Case "Banner Ads"
                MenuItem.SecurityElement = 53
            Case "Coupons"
                MenuItem.SecurityElement = 54
                'User Codes
            Case "User Codes"
                MenuItem.SecurityElement = 60
            Case "Profile Codes"
                MenuItem.SecurityElement = 61
            Case "Member Codes"
                MenuItem.SecurityElement = 62
            Case "Contact Codes"
                MenuItem.SecurityElement = 68
            Case "Task Codes"
                MenuItem.SecurityElement = 69
            Case "Project Codes"
                MenuItem.SecurityElement = 70
            Case "Event Codes"
                MenuItem.SecurityElement = 71
            Case "Revenue Codes"
                MenuItem.SecurityElement = 72
            Case "Web Portal Codes"
                MenuItem.SecurityElement = 73
            Case "Sales Opportunity Codes"
                MenuItem.SecurityElement = 74
            ' Restore Profile and Merge Profiles share element 21, so granting or denying one
            ' applies to both.
            Case "Restore Profile"
                MenuItem.SecurityElement = 21
            Case "Merge Profiles"
                MenuItem.SecurityElement = 21
            Case "Member Source"
                MenuItem.SecurityElement = 63
            Case "Referral Type"
                MenuItem.SecurityElement = 64
            Case "Category Codes"
                MenuItem.SecurityElement = 65
            Case "Member Activity Codes"
                MenuItem.SecurityElement = 66
            Case "Committee Types"
                MenuItem.SecurityElement = 67

        End Select
    End Sub

#End Region
#Region "Code for applying menu security"

    ''' <summary>
    ''' Only the top-level items are passed here. The For Each casts every item to WC_MenuItem, so a
    ''' top-level item of any other type throws InvalidCastException.
    ''' </summary>
    Public Sub ApplyMenuSecurity()
        For Each i As WC_MenuItem In mnuMainMenu.Items
            LoopThruMenuItemsToApplySecurity(i)
        Next
    End Sub

    ''' <summary>
    ''' Walks the same top-level items as ApplyMenuSecurity, with the same rule that each must be a
    ''' WC_MenuItem.
    ''' </summary>
    Public Sub ApplyMenuReportsMetaData()
        For Each i As WC_MenuItem In mnuMainMenu.Items
            LoopThruMenuItemsToApplyReportMetaData(i)
        Next
    End Sub

    ''' <summary>
    ''' The Tag must hold the help link. A Nothing Tag throws on ToString, and a Sender that is not
    ''' a WC_MenuItem fails the cast.
    ''' </summary>
    Private Sub ReportsToolTipHelpLinkClick(ByVal Sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        '  Load the link stored in the Tag
        Dim sMenuToolTipHelpLink = CType(Sender, WC_MenuItem).Tag.ToString()
        Dim bIsValidURL = WC_WebUtilities.IsValidURL(sMenuToolTipHelpLink)
        ' A Tag that is not a valid URL is ignored with no message.
        If bIsValidURL Then
            WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(sMenuToolTipHelpLink)
        End If
    End Sub
#End Region
#Region "End slimmed down licensing - too complicated"
    'new licensing after Slimming down for Version 16
    Private Sub LoopThruMenuItemsToApplyLicensing(ByVal Menu As WC_MenuItem)

        ' Sets visibility from the license for this item and then its descendants. An item whose
        ' Header is not a String is skipped along with its whole subtree, so those children keep
        ' their designer visibility.
        If TypeOf (Menu.Header) Is String Then
            ' This branch only collapses items or makes them visible by name. An item named in no
            ' list keeps its current visibility.
            If Not WC_WPFCommonDataManager.ProductLicenseManager.HasAllReports() Then
                ' Not all reports - special case handling for Accelerate and Core, so we won't show reports not licensed.  
                '   Unify has all reports
                If WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixAccelerate() Then
                    For Each reportMenuHeader In WC_ReportListBuilder.GetAccelerateReportsToHideMenuNameList
                        ' Names are compared case-insensitively. "summary statistics" matches
                        ' "Summary Statistics".
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Collapsed
                        End If
                    Next
                ElseIf WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore Then
                    For Each reportMenuHeader In WC_ReportListBuilder.GetCoreReportsToHideMenuNameList
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Collapsed
                        End If
                    Next
                ElseIf WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixUnified() Then
                    ' Belbenix Connect - Unified Report list is what is checked for Unified 
                    '   Unify  has everything checked and unchecked like normal
                    For Each reportMenuHeader In WC_ReportListBuilder.GetUnifyReportsToHideMenuNameList
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Collapsed
                        End If
                    Next
                End If

                ' Now check for the ones that are not based on Product - aka the operational apps
                '   If the licensing manager shows these are licensed
                '   If you have an operational offering that does not have any extra reports that are 
                '       hidden previously based on product, set the ones to show here, or they will be collapsed
                '           We don't want to show everything unless everything is licensed
                '               Products (such as the LMS) that all reports are NOT licensed must EXPLICITLY 
                '                   show the reports meant to be able to be seen.
                '                       If you don't need this explicit reports in the code, change the Menu
                '                       object visibility from collapsed to visible in the Designer for the
                '                       WC_Menu object itemproper
                If WC_WPFCommonDataManager.ProductLicenseManager.HasSalesOpportunities Then
                    For Each reportMenuHeader In WC_ReportListBuilder.GetSalesOpportunitiesReportsMenuNameList
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Visible
                        End If
                    Next
                End If
                If WC_WPFCommonDataManager.ProductLicenseManager.HasCertifications Then
                    For Each reportMenuHeader In WC_ReportListBuilder.GetCertificationReportsMenuNameList
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Visible
                        End If
                    Next
                End If
                If WC_WPFCommonDataManager.ProductLicenseManager.HasProjects Then
                    For Each reportMenuHeader In WC_ReportListBuilder.GetProjectReportsMenuNameList
                        If Menu.Header.ToString.ToLower = reportMenuHeader.ToLower Then
                            Menu.Visibility = Visibility.Visible
                        End If
                    Next
                End If


                ' Children are processed before the parent's visibility check below, so that check
                ' sees the children's final state.
                For X = 0 To Menu.Items.Count - 1
                    ' Items of other types, such as separators, are skipped here and also ignored
                    ' by the visibility check below.
                    If TypeOf (Menu.Items(X)) Is WC_MenuItem Then
                        LoopThruMenuItemsToApplyLicensing(DirectCast(Menu.Items(X), WC_MenuItem))
                    End If
                Next
                If Menu.HasItems = True Then
                    ' True means "no visible child found yet". It turns False as soon as any child
                    ' is Visible.
                    Dim bMenuVis As Boolean = True
                    'check if any children are visible
                    'noting that false is expected if ANY children turn off the parent
                    For iRepCheck = 0 To Menu.Items.Count - 1
                        If TypeOf (Menu.Items(iRepCheck)) Is WC_MenuItem Then
                            ' Only Visible counts here. A child set to Hidden is treated the same
                            ' as a Collapsed one.
                            If Menu.Items(iRepCheck).visibility = Windows.Visibility.Visible Then
                                bMenuVis = False
                            End If
                        End If
                    Next
                    'After checking children. if none visible, then turn off the parent
                    If bMenuVis Then
                        ' This overrides any Visible set on the parent by the add-on lists above.
                        ' For example, a parent whose three children are all collapsed is
                        ' collapsed too. If even one child is Visible, the parent keeps whatever
                        ' state it had.
                        Menu.Visibility = Windows.Visibility.Collapsed
                    End If
                End If
            Else
                ' With all reports licensed, every String-headed item in the tree is forced
                ' Visible. This includes items collapsed in the designer or by an earlier
                ' licensing pass. No hide lists are applied in this branch.
                Menu.Visibility = Windows.Visibility.Visible
                ' Recursion here carries no empty-parent check, so a parent stays Visible even if
                ' it has no WC_MenuItem children.
                For X = 0 To Menu.Items.Count - 1
                    If TypeOf (Menu.Items(X)) Is WC_MenuItem Then
                        LoopThruMenuItemsToApplyLicensing(DirectCast(Menu.Items(X), WC_MenuItem))
                    End If
                Next
                'end license
            End If

        End If
    End Sub
#End Region


End Class
