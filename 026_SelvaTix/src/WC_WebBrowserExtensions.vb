Imports System.Reflection

''' <summary>
''' Settings of the WPF web browser that WPF does not expose: script error dialogs are switched off
''' through the browser's underlying control (its Silent property).
''' </summary>
Public Module WC_WebBrowserExtensions

    ''' <summary>
    ''' With Hide set, pages' script errors raise no dialogs. Does nothing before the browser has
    ''' created its underlying control.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub SuppressScriptErrors(ByVal Browser As System.Windows.Controls.WebBrowser, ByVal Hide As Boolean)
        Dim objField As FieldInfo = GetType(System.Windows.Controls.WebBrowser).GetField("_axIWebBrowser2", BindingFlags.Instance Or BindingFlags.NonPublic)
        If objField Is Nothing Then Exit Sub
        Dim objActiveX As Object = objField.GetValue(Browser)
        If objActiveX Is Nothing Then Exit Sub
        objActiveX.GetType().InvokeMember("Silent", BindingFlags.SetProperty, Nothing, objActiveX, New Object() {Hide})
    End Sub

End Module
