''' <summary>
''' Holds an ID, related ID and their descriptions; these auto-properties raise no change
''' notification.
''' </summary>
Public Class WC_PickList
    Inherits WC_DataStructureBase

#Region " Properties "

    Public Property ID() As Integer = 0
    Public Property RelatedID() As Integer = 0
    Public Property Description() As String = ""
    Public Property RelatedDescription() As String = ""

#End Region

End Class
