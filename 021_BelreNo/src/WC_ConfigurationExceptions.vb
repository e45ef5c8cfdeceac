''' <summary>
''' Two exception types, one for configuration errors and one for validation errors, each passing
''' its empty or message constructor straight to Exception.
''' </summary>
Public Class WC_ConfigurationException
    Inherits Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub
End Class

Public Class WC_ValidationException
    Inherits Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub
End Class
