Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' A group of controls stacked under a caption: its children are a WC_CGBHeaderPanel, shown
''' beside the caption, and a WC_CGBContentPanel with the grouped controls.
''' </summary>
Public Class WC_ControlGroupBox
    Inherits StackPanel

    Public Shared ReadOnly HeaderProperty As DependencyProperty = DependencyProperty.Register("Header", GetType(Object), GetType(WC_ControlGroupBox), New PropertyMetadata(Nothing, AddressOf HeaderChanged))

    Private ReadOnly mobj_HeaderLabel As New WC_Label

    Public Property Header As Object
        Get
            Return GetValue(HeaderProperty)
        End Get
        Set(value As Object)
            SetValue(HeaderProperty, value)
        End Set
    End Property

    Private Shared Sub HeaderChanged(Sender As DependencyObject, args As DependencyPropertyChangedEventArgs)
        CType(Sender, WC_ControlGroupBox).mobj_HeaderLabel.Content = args.NewValue
    End Sub

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        ' The caption goes first, in the header panel's row when there is one.
        Dim lobj_HeaderPanel As WC_CGBHeaderPanel = Children.OfType(Of WC_CGBHeaderPanel)().FirstOrDefault()
        If lobj_HeaderPanel IsNot Nothing AndAlso TypeOf lobj_HeaderPanel.Content Is Panel Then
            CType(lobj_HeaderPanel.Content, Panel).Children.Insert(0, mobj_HeaderLabel)
        Else
            Children.Insert(0, mobj_HeaderLabel)
        End If
    End Sub

End Class

''' <summary>
''' The part of a WC_ControlGroupBox shown on the caption's line.
''' </summary>
Public Class WC_CGBHeaderPanel
    Inherits ContentControl

End Class

''' <summary>
''' The grouped controls of a WC_ControlGroupBox.
''' </summary>
Public Class WC_CGBContentPanel
    Inherits ContentControl

End Class
