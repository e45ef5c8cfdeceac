' A user control that exposes an integer ProfileID as a WPF dependency property, so it can be
' bound and styled, with a static callback that runs whenever the value changes.
Imports System.Windows
Imports BeltaNo
Public Class ucProfileIDTextBox
    Inherits WC_UserControl

    ''' <summary>
    ''' The metadata default is 0, so ProfileID reads 0 until something sets or binds it, and each
    ''' change routes through OnProfileIDChanged.
    ''' </summary>
    Public Shared ReadOnly ProfileIDProperty As DependencyProperty = DependencyProperty.Register("ProfileID", GetType(Integer), GetType(ucProfileIDTextBox), New FrameworkPropertyMetadata(0, AddressOf OnProfileIDChanged))
    Public Property ProfileID() As Integer
        Get
            Return GetValue(ProfileIDProperty)
        End Get
        Set(ByVal value As Integer)
            SetValue(ProfileIDProperty, value)
        End Set
    End Property


    Private Shared Sub OnProfileIDChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        Dim lobj_obj = e.NewValue

        ' A null new value leaves nothing to inspect, so the callback returns early.
        If lobj_obj Is Nothing Then Exit Sub

        Dim lobj_HoldingIDString As String = e.NewValue.ToString
        IsNumeric(lobj_HoldingIDString)

    End Sub

End Class
