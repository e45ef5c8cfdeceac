''' <summary>
''' Declares the general organization section control; this body adds no members of its own.
''' </summary>
Public Class ucMainTabGeneralOrganizationSection

End Class
