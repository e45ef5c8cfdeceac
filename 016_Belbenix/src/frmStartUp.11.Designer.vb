Partial Class frmStartUp
    Inherits WC_WindowsForm

#Region "Xceed Column, Detail and Summary Row Elements"




#End Region

End Class
