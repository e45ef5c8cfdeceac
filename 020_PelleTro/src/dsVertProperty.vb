Partial Class dsVertProperty
End Class
