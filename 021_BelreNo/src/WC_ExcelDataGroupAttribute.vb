''' <summary>
''' Attribute placed on enum members to attach a data-group name and an optional description, which
''' mapping code reads back through reflection.
''' </summary>
Public Class WC_ExcelDataGroupAttribute
    Inherits System.Attribute
    Public DataGroupAttribute As String
    Public DataDescription As String

    Public Sub New(dataGroup As String)
        DataGroupAttribute = dataGroup
    End Sub

    Public Sub New(dataGroup As String, description As String)
        DataGroupAttribute = dataGroup
        DataDescription = description
    End Sub
End Class
