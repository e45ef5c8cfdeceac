Imports System.Text.RegularExpressions

''' <summary>
''' Loads a screen part from a loose XAML file beside the program, so that a layout (the event
''' certificate, say) can be changed without a new build of the program.
''' </summary>
Public Class WC_XamlUtilities

    ''' <summary>
    ''' A new control of ControlType laid out by the XAML file FileName when the file exists, else
    ''' a new control of ControlType with its compiled layout. The file's clr-namespace references
    ''' without an assembly are read as types of AssemblyName, and its x:Class is dropped (a loose
    ''' file cannot have code behind). When the file's root is not a ControlType, its content is
    ''' put into a new ControlType.
    ''' </summary>
    Public Function GetUIObjectsFromLooseXAMLFileIfExists(ByVal ControlType As Type, ByVal FileName As String, ByVal AssemblyName As String) As Object
        If FileName Is Nothing OrElse Not IO.File.Exists(FileName) Then Return Activator.CreateInstance(ControlType)

        Dim strXaml As String = IO.File.ReadAllText(FileName)
        strXaml = Regex.Replace(strXaml, "(xmlns(?::\w+)?\s*=\s*""clr-namespace:[^"";]*)""", "$1;assembly=" & AssemblyName & """")
        strXaml = Regex.Replace(strXaml, "\s+x:Class\s*=\s*""[^""]*""", "")

        Dim objLoaded As Object = System.Windows.Markup.XamlReader.Parse(strXaml)
        If ControlType.IsInstanceOfType(objLoaded) Then Return objLoaded

        Dim objControl As Object = Activator.CreateInstance(ControlType)
        Dim objContent As Object = objLoaded
        If TypeOf objLoaded Is System.Windows.Controls.ContentControl Then
            Dim objLoadedControl As System.Windows.Controls.ContentControl = CType(objLoaded, System.Windows.Controls.ContentControl)
            objContent = objLoadedControl.Content
            objLoadedControl.Content = Nothing
            If TypeOf objControl Is System.Windows.FrameworkElement Then
                For Each objKey As Object In objLoadedControl.Resources.Keys
                    CType(objControl, System.Windows.FrameworkElement).Resources(objKey) = objLoadedControl.Resources(objKey)
                Next
            End If
        End If
        CType(objControl, System.Windows.Controls.ContentControl).Content = objContent
        Return objControl
    End Function

End Class
