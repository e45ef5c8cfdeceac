''' <summary>
''' Registers two WPF dependency properties for this control: MaxWidth as a Double and Message as a
''' Boolean. Each has a CLR wrapper property that reads through GetValue and writes through
''' SetValue. Because of this, bindings, styles and other property-system features act on the same
''' stored values.
''' </summary>
Public Class ucOverlayDialogue

    Public Shared ReadOnly MaxWidthProperty As DependencyProperty = DependencyProperty.Register("MaxWidth", GetType(Double), GetType(ucOverlayDialogue), New PropertyMetadata(Nothing))
    Public Shared ReadOnly MessageProperty As DependencyProperty = DependencyProperty.Register("Message", GetType(Boolean), GetType(ucOverlayDialogue), New PropertyMetadata(Nothing))

    Public Property Message As Boolean
        Get
            Return Me.GetValue(ucOverlayDialogue.MessageProperty)
        End Get
        Set(value As Boolean)
            Me.SetValue(ucOverlayDialogue.MessageProperty, value)
        End Set
    End Property

    Public Property MaxWidth As Double
        Get
            Return Me.GetValue(ucOverlayDialogue.MaxWidthProperty)
        End Get
        Set(value As Double)
            Me.SetValue(ucOverlayDialogue.MaxWidthProperty, value)
        End Set
    End Property
End Class
