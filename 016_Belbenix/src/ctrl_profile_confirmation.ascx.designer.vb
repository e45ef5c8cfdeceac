Option Strict Off
Option Explicit On

Partial Public Class ctrl_profile_confirmation
End Class
