Option Strict Off
Option Explicit On

Partial Public Class ErrorDisplay
End Class
