' Code-behind for the profile ID handling control, which checks on load that its DataContext is a
' WC_ExcelImportViewModel. The import control assigns its own view model before showing this
' control in a popup.
Imports System.Windows
Imports ElsaRo
Imports BeltaNo

Public Class ucExcelImportProfileHandling

    Private Sub ucExcelImportProfileHandling_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        ' Either check throws, so loading stops when the view model is missing or of another type.
        If Me.DataContext Is Nothing Then
            Throw New Exception("The control data context must be set to a class inheriting from WC_ViewModelBase")
        End If
        If Not TypeOf Me.DataContext Is WC_ExcelImportViewModel Then
            Throw New Exception("The control expects a datacontext of type WC_ExcelImportViewModel")
        End If
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        Me.DataContext = _currentVM
    End Sub
End Class
