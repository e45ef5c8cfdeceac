Namespace CustomHelpViewer
    Partial Public Class HelpWindow
        Inherits System.Windows.Window

        ''' <summary>
        ''' InitializeComponent belongs to the XAML half of this partial class, so it must run
        ''' first.
        ''' </summary>
        Public Sub New()
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
        End Sub

    End Class
End Namespace
