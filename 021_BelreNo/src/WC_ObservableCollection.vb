''' <summary>
''' ObservableCollection of Object that adds no members of its own.
''' </summary>
Public Class WC_ObservableCollection
    Inherits System.Collections.ObjectModel.ObservableCollection(Of Object)

End Class
