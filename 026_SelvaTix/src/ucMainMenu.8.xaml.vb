Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl

End Class
