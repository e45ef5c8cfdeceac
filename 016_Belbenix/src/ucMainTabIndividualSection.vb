''' <summary>
''' Declares the individual section control; this body adds no members of its own.
''' </summary>
Public Class ucMainTabIndividualSection

End Class
