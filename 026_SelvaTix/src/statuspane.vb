' Shows the signed-in user's name and login time, and drives a single status progress bar for the
' host application. The bar runs indeterminate through ShowStatusProgressBar and
' StopStatusProgressBar. It runs definite through the ShowStatusProgressDefinitive overloads,
' followed by repeated ReportProgress calls. The item-count path stores its total in a field,
' which the integer ReportProgress overload divides by and clears once the last item is reached.
' Every public method does nothing in the designer.
Imports System.ComponentModel
Imports BelreNo
Imports BeltaNo

Public Class StatusPane
    Inherits WC_UserControl
    Implements IStatusPane

    ''' <summary>
    ''' Total set by ShowStatusProgressDefinitive(TotalItems). Zero means no item count is active,
    ''' and it is reset to zero when a report reaches the total.
    ''' </summary>
    Private mint_StatusProgressDefinitiveTotalItems As Integer = 0

    Public Sub New()

        ' Cette instruction est requise par le concepteur.
        InitializeComponent()

    End Sub

    Private Sub UserControl_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles MyBase.LoadedInitally
        lblAppUserName.Content = WC_ApplicationManager.ApplicationInstance.WC_Username
        Dim myShortTime As String = ""
        'https://docs.microsoft.com/en-us/dotnet/api/system.globalization.culturetypes?view=netframework-4.8
        'https://stackoverflow.com/questions/8374504/getcultureinfouserdefaultculture-vs-thread-currentthread-currentculture
        Dim myReturnedCultureInfo As Globalization.CultureInfo = TryCast(GetType(Globalization.CultureInfo).GetProperty("UserDefaultCulture", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(Nothing, New Object() {}), Globalization.CultureInfo)
        ' "G" is the culture's short date plus long time pattern.
        myShortTime = Date.Now.ToString("G", Globalization.CultureInfo.CreateSpecificCulture(myReturnedCultureInfo.Name))
        'http://www.c-sharpcorner.com/UploadFile/6fcfc9/how-to-format-dates-in-C-Sharp/
        lblAppLogTime.Content = "Login at " & myShortTime
    End Sub

    Public Sub ShowStatusProgressBar() Implements IStatusPane.ShowStatusProgressBar
        ' Skipped in the designer so the design surface never shows a running bar.
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            prgProgressBar.Visibility = Windows.Visibility.Visible
            prgProgressBar.IsIndeterminate = True
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub
    Public Sub StopStatusProgressBar() Implements IStatusPane.StopStatusProgressBar
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            prgProgressBar.IsIndeterminate = False
            prgProgressBar.Visibility = Windows.Visibility.Hidden
        End If
    End Sub

    'DEFINITIVE PROGRESS BAR: THE CALLING APPLICATION MUST REPORT THE PROGRESS PER EACH ITEM IT IS PROCESSING
    'GOTCHA: WE ASSUME THAT ALL PR PNR MUST HAVE A PROGRESSBAR BUT FOR CONNECTOR RETRIEVAL THE COLLECTION COUNT WILL ALWAYS BE 0
    ' WE TEST PER CALL IF THE PB IS AVAILABLE: WE KEEP IT SIMPLE SO THAT WE DON'T NEED TO RENDER BOTH PBs AVAIABLE IN THE DATATEMPLATE
    Public Sub ShowStatusProgressDefinitive() Implements IStatusPane.ShowStatusProgressDefinitive
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            prgProgressBar.Visibility = Windows.Visibility.Visible
            prgProgressBar.IsIndeterminate = False
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub
    Public Sub ShowStatusProgressDefinitive(TotalItems As Object) Implements IStatusPane.ShowStatusProgressDefinitive
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            ' The Object argument is converted implicitly to Integer. The bar is left
            ' indeterminate, because only the Double report overload clears that flag and the
            ' integer overload only sets Value.
            mint_StatusProgressDefinitiveTotalItems = TotalItems
            prgProgressBar.Visibility = Windows.Visibility.Visible
            prgProgressBar.IsIndeterminate = True
            WC_WPFApplicationHelper.DoEvents()
        End If
    End Sub
    Public Sub ShowStatusProgressDefinitiveReportProgress(Progress As Double) Implements IStatusPane.ShowStatusProgressDefinitiveReportProgress
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            ' Exactly 100 hides the bar without setting Value. Any other figure is written to
            ' Value, and the bar is first switched to determinate if it was still indeterminate.
            If Progress = 100 Then
                StopStatusProgressBar()

            ElseIf prgProgressBar.IsIndeterminate Then
                prgProgressBar.IsIndeterminate = False
                prgProgressBar.Value = Progress
                WC_WPFApplicationHelper.DoEvents()
            Else
                prgProgressBar.Value = Progress
                WC_WPFApplicationHelper.DoEvents()
            End If
        End If
    End Sub
    Public Sub ShowStatusProgressDefinitiveReportProgress(CurrentItem As Integer) Implements IStatusPane.ShowStatusProgressDefinitiveReportProgress
        If Not DesignerProperties.GetIsInDesignMode(Me) Then
            ' Reaching or passing the total fills the bar, clears the stored total and hides the
            ' bar. With no total stored (zero), any item number of zero or more lands here.
            If CurrentItem >= mint_StatusProgressDefinitiveTotalItems Then
                prgProgressBar.Value = 100
                WC_WPFApplicationHelper.DoEvents()
                mint_StatusProgressDefinitiveTotalItems = 0
                StopStatusProgressBar()
            ElseIf mint_StatusProgressDefinitiveTotalItems > 0 And CurrentItem < mint_StatusProgressDefinitiveTotalItems Then
                ' / yields a Double in VB, so item 3 of 4 gives 0.75 * 100 = 75.
                prgProgressBar.Value = (CurrentItem / mint_StatusProgressDefinitiveTotalItems) * 100
                WC_WPFApplicationHelper.DoEvents()
            End If
        End If
    End Sub

End Class
