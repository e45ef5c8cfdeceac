Partial Class dsECom_Items_Display
End Class
