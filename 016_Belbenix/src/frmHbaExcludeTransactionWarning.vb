''' <summary>
''' Declares the warning form class; its body adds no fields, properties or handlers.
''' </summary>
Public Class frmHbaExcludeTransactionWarning
End Class
