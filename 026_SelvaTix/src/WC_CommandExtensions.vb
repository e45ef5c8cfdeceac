Imports System.Windows.Markup
Imports System.Windows.Media.Imaging

' Commands that screens' XAML names as markup extensions (xmlns "clr-namespace:SelvaTixCommon.WC_Commands";
' ucPostTransactions' key bindings).
Namespace Global.SelvaTixCommon.WC_Commands

    ''' <summary>
    ''' A command for a key binding, given by its markup extension.
    ''' </summary>
    Public MustInherit Class WC_MarkupCommand
        Inherits MarkupExtension
        Implements ICommand

        Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

        Public Overrides Function ProvideValue(serviceProvider As IServiceProvider) As Object
            Return Me
        End Function

        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            Return True
        End Function

        Public MustOverride Sub Execute(parameter As Object) Implements ICommand.Execute

    End Class

    ''' <summary>
    ''' Puts a picture of the element given as the parameter (the screen with its grid) on the
    ''' clipboard.
    ''' </summary>
    Public Class WC_CaptureGridViewDetail
        Inherits WC_MarkupCommand

        Public Overrides Sub Execute(parameter As Object)
            Dim objElement As FrameworkElement = TryCast(parameter, FrameworkElement)
            If objElement Is Nothing OrElse objElement.ActualWidth < 1 OrElse objElement.ActualHeight < 1 Then Exit Sub
            Dim objBitmap As New RenderTargetBitmap(CInt(objElement.ActualWidth), CInt(objElement.ActualHeight), 96, 96, PixelFormats.Pbgra32)
            objBitmap.Render(objElement)
            Clipboard.SetImage(objBitmap)
        End Sub

    End Class

    ''' <summary>
    ''' Opens the page that the parameter names after "Site:" (as in "Visible; Site:http://...") in
    ''' the default browser.
    ''' </summary>
    Public Class WebBrowsing_ViewWebPageInDefaultBrowser
        Inherits WC_MarkupCommand

        Public Overrides Sub Execute(parameter As Object)
            If parameter Is Nothing Then Exit Sub
            For Each strPart As String In parameter.ToString.Split(";"c)
                Dim strTrimmed As String = strPart.Trim
                If strTrimmed.StartsWith("Site:", StringComparison.OrdinalIgnoreCase) Then
                    SelvaTix.WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(strTrimmed.Substring(5).Trim)
                End If
            Next
        End Sub

    End Class

End Namespace
