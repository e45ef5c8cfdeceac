' Implements IMainContainer by passing each status-progress call straight to the ucStatusPane
' child control. Callers can then drive the status bar through the interface alone. There is a
' plain progress bar, and a definitive one that can start with or without a total item count.
Imports System.Windows
Imports BeltaNo

Public Class ucMainContainer
    Inherits WC_UserControl
    Implements IMainContainer

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    End Sub

#Region "StatusProgressBar"

    Public Sub ShowStatusProgressBar() Implements IMainContainer.ShowStatusProgressBar
        ucStatusPane.ShowStatusProgressBar()
    End Sub

    Public Sub ShowStatusProgressDefinitive() Implements IMainContainer.ShowStatusProgressDefinitive
        ucStatusPane.ShowStatusProgressDefinitive()
    End Sub

    Public Sub ShowStatusProgressDefinitive(totalItems As Integer) Implements IMainContainer.ShowStatusProgressDefinitive
        ucStatusPane.ShowStatusProgressDefinitive(totalItems)
    End Sub

    ''' <summary>
    ''' This overload and the next differ only by argument type. A call with 0.5 binds to this
    ''' Double overload, and a call with 3 binds to the Integer currentItem one.
    ''' </summary>
    Public Sub ShowStatusProgressDefinitiveReportProgress(progress As Double) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress
        ucStatusPane.ShowStatusProgressDefinitiveReportProgress(progress)
    End Sub

    Public Sub ShowStatusProgressDefinitiveReportProgress(currentItem As Integer) Implements IMainContainer.ShowStatusProgressDefinitiveReportProgress
        ucStatusPane.ShowStatusProgressDefinitiveReportProgress(currentItem)
    End Sub

    ''' <summary>
    ''' The pane is reached only through these wrappers, so its progress calls are never made
    ''' directly on it from outside.
    ''' </summary>
    Public Sub StopStatusProgressBar() Implements IMainContainer.StopStatusProgressBar
        ucStatusPane.StopStatusProgressBar()

    End Sub

#End Region

End Class
