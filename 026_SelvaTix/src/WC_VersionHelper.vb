''' <summary>
''' Which build is running and which licensed features the menus show. The build is the version
''' the login chose (MainWindowViewModel.Version, from Version.txt beside the program); the features
''' come from the product licences.
''' </summary>
Public Class WC_VersionHelper

    ''' <summary>
    ''' True when the main window runs the alpha build.
    ''' </summary>
    Public Shared ReadOnly Property IsAlpha As Boolean
        Get
            If System.Windows.Application.Current Is Nothing OrElse System.Windows.Application.Current.MainWindow Is Nothing Then Return False
            Dim objVM As MainWindowViewModel = TryCast(System.Windows.Application.Current.MainWindow.DataContext, MainWindowViewModel)
            Return objVM IsNot Nothing AndAlso String.Equals(objVM.Version, LoginWindowViewModel.VersionEnum.Alpha.ToString, StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Public Shared ReadOnly Property IsCertificationModuleEnabled As Boolean
        Get
            Return WC_WPFCommonDataManager.ProductLicenseManager.HasCertifications()
        End Get
    End Property

    Public Shared ReadOnly Property IsImportInvoicesFeatureEnabled As Boolean
        Get
            Return WC_WPFCommonDataManager.ProductLicenseManager.HasInvoiceImportTool()
        End Get
    End Property

End Class
