''' <summary>
''' Window that stores its own dialog result as an untyped object and hides the inherited
''' DialogResult, so a caller can read back any value.
''' </summary>
Public Class WC_DialogWindow
    Inherits BeltaNo.WC_Window

#Region " Properties "
    Private mobj_DialogResult As Object = Nothing
    Public Overloads Property DialogResult() As Object
        Get
            Return mobj_DialogResult
        End Get
        Set(ByVal value As Object)
            mobj_DialogResult = value
        End Set
    End Property
#End Region

End Class
