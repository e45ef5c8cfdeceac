' A status pane that implements IStatusPane. It shows the logged-in user and the login time, and
' it drives one progress bar in indeterminate mode or percentage mode. Item-based progress keeps
' its total in a field between calls: ShowStatusProgressDefinitive(TotalItems) must run before any
' report by CurrentItem. Each method does nothing in the designer.
Imports System.Windows
Imports BeltaNo
Imports BelreNo
Public Class ucStatusPane
    Inherits WC_UserControl
    Implements IStatusPane


    ''' <summary>
    ''' Holds the total for item-based progress, where 0 means no total is set.
    ''' </summary>
    Private mint_StatusProgressDefinitiveTotalItems As Integer = 0


    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Me.lblAppUserName.Content = WC_ApplicationManager.ApplicationInstance.WC_Username
        Dim lstrDate As String = ""
        ' Reads the non-public static CultureInfo.UserDefaultCulture property through reflection,
        ' and its name then formats the login time.
        Dim lobj_CI As System.Globalization.CultureInfo = _
            TryCast( _
                GetType(System.Globalization.CultureInfo).GetProperty( _
                "UserDefaultCulture", _
                System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.GetProperty).GetValue( _
                Nothing, _
                Nothing), _
            System.Globalization.CultureInfo)
        ' "G" is the general date and long time pattern of that specific culture.
        lstrDate = DateTime.Now.ToString("G", System.Globalization.CultureInfo.CreateSpecificCulture(lobj_CI.Name))
        Me.lblAppLogTime.Content = "Logged in at: " & " " & lstrDate
    End Sub

#Region "Interface Implementation "

    Public Sub ShowStatusProgressBar() Implements IStatusPane.ShowStatusProgressBar
        ' Skipping this in design mode keeps the designer from running the helper calls.
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            Me.prgProgressBar.Visibility = Windows.Visibility.Visible
            Me.prgProgressBar.IsIndeterminate = True
            ' DoEvents lets the bar render before the caller continues its work on the UI thread.
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub

    Public Sub StopStatusProgressBar() Implements IStatusPane.StopStatusProgressBar
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            Me.prgProgressBar.IsIndeterminate = False
            Me.prgProgressBar.Visibility = Windows.Visibility.Hidden
        End If
    End Sub

    Public Sub ShowStatusProgressDefinitive() Implements IStatusPane.ShowStatusProgressDefinitive
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            Me.prgProgressBar.Visibility = Windows.Visibility.Visible
            Me.prgProgressBar.IsIndeterminate = False
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub

    Public Sub ShowStatusProgressDefinitive(ByVal TotalItems As Object) Implements IStatusPane.ShowStatusProgressDefinitive
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            Me.mint_StatusProgressDefinitiveTotalItems = TotalItems
            Me.prgProgressBar.Visibility = Windows.Visibility.Visible
            ' The bar stays indeterminate until the first item report switches it to a percentage.
            Me.prgProgressBar.IsIndeterminate = True
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(ByVal Progress As Double) Implements IStatusPane.ShowStatusProgressDefinitiveReportProgress
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            ' A report of exactly 100 hides the bar instead of drawing a full one.
            If Progress = 100 Then
                Me.StopStatusProgressBar()
            Else
                ' The first report switches the bar from the animated mode to a fixed percentage.
                If Me.prgProgressBar.IsIndeterminate Then
                    Me.prgProgressBar.IsIndeterminate = False
                End If
                Me.prgProgressBar.Value = Progress
                WC_WPFApplicationHelper.DoEvents()
            End If
        End If
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(ByVal CurrentItem As Integer) Implements IStatusPane.ShowStatusProgressDefinitiveReportProgress
        If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) Then
            ' For example, with a total of 40, item 40 fills the bar, resets the total and hides
            ' the bar. When no total was set (0), any item of 0 or more lands here and stops at
            ' once.
            If CurrentItem >= Me.mint_StatusProgressDefinitiveTotalItems Then
                Me.prgProgressBar.Value = 100
                WC_WPFApplicationHelper.DoEvents()
                Me.mint_StatusProgressDefinitiveTotalItems = 0
                Me.StopStatusProgressBar()
            Else
                If Me.mint_StatusProgressDefinitiveTotalItems > 0 And CurrentItem < Me.mint_StatusProgressDefinitiveTotalItems Then
                    ' For example, item 10 of 40 gives 10 / 40 * 100 = 25. The guard above keeps
                    ' the total nonzero, so the division is safe.
                    Me.prgProgressBar.Value = CurrentItem / Me.mint_StatusProgressDefinitiveTotalItems * 100
                    WC_WPFApplicationHelper.DoEvents()
                End If
            End If
        End If
    End Sub

#End Region

End Class
