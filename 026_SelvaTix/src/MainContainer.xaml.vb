' Hosts the main tab container and a status progress bar in a WPF user control. On load it builds
' the view model, seeds its left tab index from an application setting, listens for its property
' changes and hides the bar. The bar runs either indeterminate, or definitive, where a stored item
' count turns each item report into a percentage and the last item hides the bar.
Imports System.ComponentModel
Imports System.Windows
Imports BelreNo
Imports ElsaRo
Imports BeltaNo


Public Class MainContainer
	Implements IMainContainer

#Region " Privates Settings & Arguments "

    Private _vm As MainContainerViewModel
    ''' <summary>
    ''' Holds the item total plus one; zero means no definitive run is active.
    ''' </summary>
    Private _totalCount As Integer


#End Region

	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub


    Private Sub UserControl_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        _vm = New MainContainerViewModel
        ' The handler is attached only after this, so this initial value does not reach the home
        ' dashboard.
        _vm.SelectedLeftTabIndex = WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex
        AddHandler _vm.PropertyChanged, AddressOf Me.VmPropertyChanged
        Me.DataContext = _vm
        StopStatusProgressBar()

    End Sub

    Private Sub VmPropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        If IsNothing(MainTabContainer) Or IsNothing(MainTabContainer.tcMainTabContainer) Then
            Exit Sub
        End If
        With MainTabContainer.tcMainTabContainer
            If e.PropertyName = "SelectedLeftTabIndex" And .Items.Count > 0 Then
                Dim homeDashboard As HomeDashboard
                ' Assumes the first tab is a WC_WorkspaceTabItem whose content is a HomeDashboard;
                ' otherwise CType throws.
                homeDashboard = CType(CType(.Items(0), WC_WorkspaceTabItem).Content, HomeDashboard)
                homeDashboard.tbHomeDashboard.SelectedIndex = _vm.SelectedHomeTabIndex
            End If
        End With
    End Sub


#Region " Progress Bar "

    Public Sub ShowStatusProgressBar()
        If IsInDesignMode() = True Then Exit Sub
        Me.ProgressBar.Visibility = Visibility.Visible
        Me.ProgressBar.IsIndeterminate = True
        Me.ProgressBar.Value = 0
        DoEvents()
    End Sub

    Public Sub StopStatusProgressBar()
        ' Has no design mode check, so Loaded can call it even in the designer.
        Me.ProgressBar.Visibility = Visibility.Hidden
        Me.ProgressBar.IsIndeterminate = False
        Me.ProgressBar.Value = 0
    End Sub

    Public Sub ShowStatusProgressDefinitive()
        ' Total 0 gives _totalCount 1, so the first report reaches the end and hides the bar at
        ' once.
        ShowStatusProgressDefinitive(0)
    End Sub

    Public Sub ShowStatusProgressDefinitive(ByVal totalItems As Object)
        If IsInDesignMode() = True Then Exit Sub
        ' Late-bound addition; for 4 items _totalCount becomes 5, and the report of 0 below shows
        ' 20 percent.
        _totalCount = totalItems + 1
        ShowStatusProgressDefinitiveReportProgress(0)
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(ByVal prog As Double)
        If IsInDesignMode() = True Then Exit Sub
        Me.ProgressBar.Visibility = Visibility.Visible
        Me.ProgressBar.IsIndeterminate = False
        ' Any value at or above 100 hides the bar instead of drawing it.
        If prog >= 100 Then
            StopStatusProgressBar()
        Else
            Me.ProgressBar.Value = prog
            DoEvents()
        End If
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(ByVal currentItem As Integer)
        If IsInDesignMode() = True Then Exit Sub
        Me.ProgressBar.Visibility = Visibility.Visible
        Me.ProgressBar.IsIndeterminate = False

        ' Shifts to one-based, so with _totalCount 5, item 3 gives 4/5*100 = 80 and item 4
        ' finishes the run.
        currentItem += 1
        ' With _totalCount at 0, every report from item 0 upward ends here and hides the bar
        ' again.
        If currentItem >= _totalCount Then
            Me.ProgressBar.Value = 100
            DoEvents()
            _totalCount = 0
            StopStatusProgressBar()
        ElseIf _totalCount > 0 Then
            Me.ProgressBar.Value = currentItem / _totalCount * 100
            DoEvents()
        End If
    End Sub

	Private Function IsInDesignMode() As Boolean
		Return System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me)
	End Function

	Private Sub DoEvents()
		WC_WPFApplicationHelper.DoEvents()
	End Sub

#End Region

    Public Sub ShowStatusProgressBar1() Implements IMainContainer.ShowStatusProgressBar

    End Sub

    Public Sub ShowStatusProgressDefinitive1() Implements IMainContainer.ShowStatusProgressDefinitive

    End Sub

    Public Sub ShowStatusProgressDefinitive1(totalItems As Integer) Implements IMainContainer.ShowStatusProgressDefinitive

    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress1(progress As Double) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress

    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress1(currentItem As Integer) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress

    End Sub

    Public Sub StopStatusProgressBar1() Implements IMainContainer.StopStatusProgressBar

    End Sub

End Class
