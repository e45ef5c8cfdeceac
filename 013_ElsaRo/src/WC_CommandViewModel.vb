' Pairs a display name, stored on the base class, with a relay command. The constructor throws
' ArgumentNullException for a null command, and the private setter lets only this class change it.
Partial Public Class WC_CommandViewModel
    Inherits WC_ViewModelBase

    Public Sub New(displayName As String, ByVal command As WC_RelayCommand)
        If command Is Nothing Then
            Throw New ArgumentNullException("command is nothing")
        End If

        MyBase.DisplayName = displayName
        Me.Command = command
    End Sub

    Public Property Command() As WC_RelayCommand
        Get
            Return Me.privateCommand
        End Get
        Private Set(ByVal value As WC_RelayCommand)
            Me.privateCommand = value
        End Set
    End Property

End Class
