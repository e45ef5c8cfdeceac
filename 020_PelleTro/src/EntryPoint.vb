''' <summary>
''' Returns the full display name of the assembly containing this code, read through reflection.
''' </summary>
Public Class EntryPoint
    Public Shared Function GetAssemblyFullName() As String
        Return System.Reflection.Assembly.GetExecutingAssembly.FullName
    End Function
End Class
