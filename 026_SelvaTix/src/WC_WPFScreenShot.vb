Imports System.Windows.Media.Imaging

''' <summary>
''' A picture of the program's main window, put on the clipboard for pasting into a message
''' (the top navigation's "Get Screen Shot").
''' </summary>
Public Class WC_WPFScreenShot

    ''' <summary>
    ''' Renders the main window as it shows now; CopyToClipboard also puts the picture on the
    ''' clipboard.
    ''' </summary>
    Public Function GetScreenShot(CopyToClipboard As Boolean) As BitmapSource
        Dim objWindow As Window = System.Windows.Application.Current.MainWindow
        Dim intWidth As Integer = CInt(Math.Max(1, objWindow.ActualWidth))
        Dim intHeight As Integer = CInt(Math.Max(1, objWindow.ActualHeight))
        Dim objBitmap As New RenderTargetBitmap(intWidth, intHeight, 96, 96, PixelFormats.Pbgra32)
        objBitmap.Render(objWindow)
        If CopyToClipboard Then
            Clipboard.SetImage(objBitmap)
        End If
        Return objBitmap
    End Function

End Class
