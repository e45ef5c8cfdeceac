Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl

#Region "Form Controls And Variables"

#End Region

End Class
