Partial Class dsMemberActivity

End Class
