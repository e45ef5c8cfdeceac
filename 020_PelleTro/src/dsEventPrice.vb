Partial Public Class dsEventPrice


End Class
