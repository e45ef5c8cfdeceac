''' <summary>
''' The application's cache. Callers only declare it (WC_FacebookManager); no member is called yet.
''' </summary>
Public Class WC_Cache

End Class
