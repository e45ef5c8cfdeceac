Public Class WC_WPFThreadHelper

End Class
