Option Strict On
Option Explicit On


Partial Public Class ucAbout
    Inherits BeltaNo.WC_UserControl

End Class
