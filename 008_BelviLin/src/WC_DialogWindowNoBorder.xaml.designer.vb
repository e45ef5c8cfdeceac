Partial Public Class WC_DialogWindowNoBorder
    Inherits System.Windows.Window

End Class
