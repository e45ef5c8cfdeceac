Partial Class dsEventList

End Class
