Partial Public Class ucMainMenu
    Inherits Global.BeltaNo.WC_UserControl

End Class
