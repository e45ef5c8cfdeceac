''' <summary>
''' Adds no members, so its behavior is whatever it inherits from WC_URLRewriteManager2.
''' </summary>
Public Class WC_URLRewriteManager
    Inherits WC_URLRewriteManager2

End Class
