' Defines an empty class that adds nothing to WC_URLRewriteManager, so it behaves exactly like its
' base.
Imports System.Runtime.Hosting
Imports System.Web


Public Class WC_URLRewrite
    Inherits WC_URLRewriteManager

End Class
