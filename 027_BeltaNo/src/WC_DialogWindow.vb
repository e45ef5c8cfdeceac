''' <summary>
''' WPF window that hides the base Boolean DialogResult behind an Object kept in a private field, so
''' setting it leaves Window.DialogResult untouched.
''' </summary>
Public Class WC_DialogWindow
    Inherits System.Windows.Window

    Public Sub New()
        MyBase.New()
    End Sub


    Private mobj_DialogResult As Object = Nothing
    Public Overloads Property DialogResult() As Object
        Get
            Return Me.mobj_DialogResult
        End Get
        Set(ByVal value As Object)
            Me.mobj_DialogResult = value
        End Set
    End Property

End Class
