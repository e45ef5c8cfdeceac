' WPF user control code-behind that drives an Excel import through the WC_ExcelImportViewModel
' held in its DataContext. On load it checks the data context and calls InitializeViewModel. On
' unload it disposes that view model, so every handler in between reads the same instance back
' from DataContext. Button and link handlers either collect file paths through Windows Forms file
' dialogs and hand them to the view model, or open popups whose child controls share that view
' model. A conversion run reports back through the view model's ConversionComplete event, which
' this control answers with a message box.
Imports System.Windows
Imports ElsaRo
Imports BeltaNo
Imports System.Windows.Forms
Public Class ucExcelImport

    Private Sub ucExcelImport_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        ' Both checks throw before the cast below, so InitializeViewModel is reached only when the
        ' DataContext is a WC_ExcelImportViewModel.
        If Me.DataContext Is Nothing Then
            Throw New Exception("The control data context must be set to a class inheriting from WC_ViewModelBase")
        End If
        If Not TypeOf Me.DataContext Is WC_ExcelImportViewModel Then
            Throw New Exception("The control expects a datacontext of type WC_ExcelImportViewModel")
        End If
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        Me.DataContext = _currentVM
        _currentVM.InitializeViewModel()
    End Sub

    Private Sub ucExcelImport_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' The cast has no type check here, so unloading depends on the DataContext still being the
        ' view model that the load checks accepted.
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        _currentVM.Dispose()
    End Sub

    Private Sub btnExecute_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVm As WC_ExcelImportViewModel = Me.DataContext
        ' Removing the handler before adding it keeps exactly one subscription however many times
        ' the button is clicked, so one completed conversion shows one message box rather than one
        ' per earlier click.
        RemoveHandler _currentVm.ConversionComplete, AddressOf ConversionCompleteHandler
        AddHandler _currentVm.ConversionComplete, AddressOf ConversionCompleteHandler
        _currentVm.DoConversionCommand()
    End Sub


    Private Sub ConversionCompleteHandler()
        ' MessageBox is fully qualified because the System.Windows.Forms import also defines a
        ' MessageBox. The hh format is 12-hour with no AM/PM marker, so a completion at 14:05
        ' shows as 02:05.
        System.Windows.MessageBox.Show("Excel Import Completed at " & Date.Now.ToString("hh:mm MM/dd/yyyy"), "Excel Data Import")
    End Sub

    Private Sub btnBuildTemplate_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        _currentVM.CreateExcelTemplate()
    End Sub

    Private Sub btnSaveSettings_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        ' An open dialog picks the save target here, and CheckFileExists is False so the user can
        ' type the name of a file that does not exist yet. The path reaches SaveSettingsCommand
        ' only when OK is pressed.
        Dim _fileOpener As New OpenFileDialog
        _fileOpener.Multiselect = False
        _fileOpener.Filter = "JSON Files|*.json|All Files (*.*)|*.*"
        _fileOpener.RestoreDirectory = True
        _fileOpener.CheckFileExists = False
        If _fileOpener.ShowDialog() = DialogResult.OK Then
            _currentVM.SaveSettingsCommand(_fileOpener.FileName)
        End If
    End Sub

    Private Sub lnkChangeMergeOptions_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVm As WC_ExcelImportViewModel = Me.DataContext
        _currentVm.ToggleMergeOption()
    End Sub

    Private Sub lnkBrowseForExcelFile_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        Dim _fileOpener As New OpenFileDialog
        _fileOpener.Multiselect = False
        ' The *.xls* pattern matches .xls, .xlsx and .xlsm. CheckFileExists makes the dialog
        ' refuse missing files, and ExcelFilePath changes only on OK.
        _fileOpener.Filter = "Excel Files (*.xls*)|*.xls*|All Files (*.*)|*.*"
        _fileOpener.RestoreDirectory = True
        _fileOpener.CheckFileExists = True
        If _fileOpener.ShowDialog() = DialogResult.OK Then
            _currentVM.ExcelFilePath = _fileOpener.FileName
        End If
    End Sub

    Private Sub lnkChangeProfileIDHandling_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVm As WC_ExcelImportViewModel = Me.DataContext
        ' A new child control is built on each click and given this control's view model before it
        ' goes into the popup. Its Loaded checks therefore pass, and its edits change the same
        ' instance that Execute converts.
        Dim _controlContent As New ucExcelImportProfileHandling
        _controlContent.DataContext = _currentVm
        popupContentControl.Content = _controlContent
        popupProfileIDHandling.IsOpen = True
    End Sub

    Private Sub lnkLoadExcelImportSettings_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVM As WC_ExcelImportViewModel = Me.DataContext
        Dim _fileOpener As New OpenFileDialog
        _fileOpener.Multiselect = False
        _fileOpener.Filter = "JSON Files|*.json|All Files (*.*)|*.*"
        _fileOpener.RestoreDirectory = True
        ' Unlike the save dialog, this one requires an existing file before LoadSettingsCommand
        ' receives the path.
        _fileOpener.CheckFileExists = True
        If _fileOpener.ShowDialog() = DialogResult.OK Then
            _currentVM.LoadSettingsCommand(_fileOpener.FileName)
        End If
    End Sub

    Private Sub lnkPrevalidationReview_Click(sender As Object, e As RoutedEventArgs)
        Dim _currentVm As WC_ExcelImportViewModel = Me.DataContext
        ' This follows the profile popup's pattern but uses a separate content host and popup, so
        ' each popup keeps its own content.
        Dim _controlContent As New ucExcelImportValidation
        _controlContent.DataContext = _currentVm
        popupContentControl2.Content = _controlContent
        popupPrevalidationReview.IsOpen = True
    End Sub
End Class
