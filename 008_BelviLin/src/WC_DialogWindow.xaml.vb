''' <summary>
''' A window whose DialogResult property stores any object in a private field, hiding the base
''' Window's nullable Boolean result.
''' </summary>
Public Class WC_DialogWindow
    Inherits System.Windows.Window

    Private mobj_DialogResult As Object = Nothing

    Public Property DialogResult() As Object
        Get
            Return mobj_DialogResult
        End Get
        Set(ByVal value As Object)
            mobj_DialogResult = value
        End Set
    End Property

End Class
