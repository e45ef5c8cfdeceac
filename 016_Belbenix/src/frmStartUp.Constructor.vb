' The designer's constructor of frmStartUp, lost with the piece that held it (no other piece has one): without it
' InitializeComponent never runs and no control is created.
Partial Class frmStartUp

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
