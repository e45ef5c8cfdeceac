' Code-behind for the left navigation pane. On its first load it asks a new licence manager
' whether HasSyvaTixCore is set, and hides the tasks panel if so. The collapse and expand buttons
' share one handler. It flips obMainLeftNavigation's minimized state, then swaps which button and
' which logo is visible and resizes the pane.
Imports System.Windows
Imports BelreNo
Imports BeltaNo

Public Class ucMainLeftNavigation
    Inherits WC_UserControl
    Implements IMainLeftNavigation

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub


    ''' <summary>
    ''' The tasks panel is collapsed only when the licence includes Belbenix Connect Core; otherwise
    ''' it stays as declared.
    ''' </summary>
    Public Sub Me_LoadedInitially(Sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Dim productLicenseManager = New WC_ProductLicenseManager

        If productLicenseManager.HasSyvaTixCore Then
            pnlTasks.Visibility = Visibility.Collapsed
        End If
    End Sub

    Public Sub obMainLeftNavigation_Minimized(Sender As Object, e As RoutedEventArgs) Handles btnCollapse.Click, btnExpand.Click
        ' The state is toggled before the branch, so the branch reads the new state. Which of the
        ' two buttons was clicked does not matter.
        obMainLeftNavigation.IsMinimized = Not obMainLeftNavigation.IsMinimized

        Dim iWidthClosed As Integer = 40
        Dim iWidthOpen As Integer = 245

        If obMainLeftNavigation.IsMinimized Then
            btnExpand.Visibility = Visibility.Visible
            btnCollapse.Visibility = Visibility.Collapsed
            imgBelbeNixLogo.Visibility = Visibility.Collapsed
            imgBelbenixLogoSmall.Visibility = Visibility.Visible
            lblQuickActions.Visibility = Visibility.Collapsed

            ' Both grids are given the same width: 40 when minimized and 245 when open.
            grdOutlookBarContainer.Width = iWidthClosed
            grdOutlookBar.Width = iWidthClosed
        Else
            btnExpand.Visibility = Visibility.Collapsed
            btnCollapse.Visibility = Visibility.Visible
            imgBelbeNixLogo.Visibility = Visibility.Visible
            imgBelbenixLogoSmall.Visibility = Visibility.Collapsed
            lblQuickActions.Visibility = Visibility.Visible

            grdOutlookBarContainer.Width = iWidthOpen
            grdOutlookBar.Width = iWidthOpen
        End If
    End Sub


End Class
