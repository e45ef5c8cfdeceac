''' <summary>
''' Lets a caller supply column values as a function of the column index and the current item, and
''' the base reader calls that function for every typed getter.
''' </summary>
Public Class WC_BulkReader(Of T)
    Inherits WC_BulkReaderBase(Of T)

    Private ReadOnly _getValueByIndexStrategy As Func(Of Integer, T, Object)

    Public Sub New(source As IEnumerable(Of T), fieldCount As Integer, valueMappingStrategy As Func(Of Integer, T, Object))
        MyBase.New(source, fieldCount)

        ' A missing mapping function is rejected at construction rather than at the first value
        ' read.
        If valueMappingStrategy Is Nothing Then Throw New ArgumentException("valueMappingStrategy cannot be null")

        _getValueByIndexStrategy = valueMappingStrategy
    End Sub

    Public Overrides Function GetValue(i As Integer) As Object
        Return _getValueByIndexStrategy.Invoke(i, Current)
    End Function

End Class
