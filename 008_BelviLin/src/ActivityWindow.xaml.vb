Public Class ActivityWindow
    ''' <summary>
    ''' ucActivity1 is assigned only once InitializeComponent has loaded the window's XAML.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.         
    End Sub
   
End Class
