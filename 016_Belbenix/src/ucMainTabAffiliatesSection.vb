''' <summary>
''' Declares the affiliates section control; this body adds no members of its own.
''' </summary>
Public Class ucMainTabAffiliatesSection

End Class
