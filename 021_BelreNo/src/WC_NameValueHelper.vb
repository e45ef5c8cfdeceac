' Builds a WC_NameValue from the given name and value in a single expression.
Imports WelviNo

Public Class WC_NameValueHelper
    Public Shared Function GetNameValue(Name As String, value As String) As WC_NameValue

        Return New WC_NameValue With {.Name = Name, .Value = value}

    End Function
End Class
