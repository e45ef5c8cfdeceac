Imports BeltaNo
Imports BelreNo
Imports Telerik.Windows.Controls
Imports System.Windows
Imports System.Windows.Controls


Public Class MainLeftNavigation
    Inherits WC_UserControl
    Implements IMainLeftNavigation

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Me_LoadedInitially(ByVal Sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally
        Dim LicenseManager As New WC_ProductLicenseManager()

        If Not LicenseManager.HasTasks Then
            ' No Tasks
            pnlTasks.Visibility = System.Windows.Visibility.Collapsed
        End If

        If Not LicenseManager.HasWebContentDocuments Then
            ' No Web Content Documents
            barItemWebContent.Visibility = System.Windows.Visibility.Collapsed
        End If

        ' If both a task and at least one project are available then the tile name is Projects and Tasks
        ' otherwise name the tile based on what is available.
        If Not LicenseManager.HasProjects Then
            pnlTasks.ToolTip = "Tasks"
            lblTasksAndProjects.Text = "Tasks"
        End If

        ' Matches the buttons to the bar's starting IsMinimized value, because the XAML always
        ' shows the minimize button first.
        UpdateLayout()
    End Sub

    Sub obMainLeftNavigation_Minimized(ByVal Sender As Object, e As RoutedEventArgs) Handles MaximizeButton.Click, MinimizeButton.Click
        ' Both buttons flip the state, and only one of them is visible at a time, so each click
        ' switches to the other layout.
        obMainLeftNavigation.IsMinimized = Not obMainLeftNavigation.IsMinimized
        UpdateLayout()

    End Sub

    ''' <summary>
    ''' Exactly one of the two button containers is visible afterwards.
    ''' </summary>
    Private Sub UpdateLayout()
        If obMainLeftNavigation.IsMinimized Then
            Me.MaximizedContainer.Visibility = Visibility.Collapsed
            Me.MinimizedContainer.Visibility = Visibility.Visible
        Else
            Me.MaximizedContainer.Visibility = Visibility.Visible
            Me.MinimizedContainer.Visibility = Visibility.Collapsed
        End If
    End Sub

End Class
