Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' A text box that shows an address object (WC_BindableAddress) as its text.
''' </summary>
Public Class WC_AddressTextBox
    Inherits WC_TextBox

    Public Shared ReadOnly WC_BindableAddressProperty As DependencyProperty = DependencyProperty.Register("WC_BindableAddress", GetType(Object), GetType(WC_AddressTextBox), New PropertyMetadata(Nothing, AddressOf AddressChanged))

    Public Property WC_BindableAddress As Object
        Get
            Return GetValue(WC_BindableAddressProperty)
        End Get
        Set(value As Object)
            SetValue(WC_BindableAddressProperty, value)
        End Set
    End Property

    Private Shared Sub AddressChanged(Sender As DependencyObject, args As DependencyPropertyChangedEventArgs)
        CType(Sender, WC_AddressTextBox).Text = If(args.NewValue Is Nothing, "", args.NewValue.ToString())
    End Sub

End Class

''' <summary>
''' A date picker whose SelectedDateTime is kept equal to the picked value.
''' </summary>
Public Class WC_DateTimePicker
    Inherits WC_DatePicker

    Public Shared ReadOnly SelectedDateTimeProperty As DependencyProperty = DependencyProperty.Register("SelectedDateTime", GetType(Date?), GetType(WC_DateTimePicker), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf SelectedDateTimeChanged))

    Public Sub New()
        MyBase.New()
        AddHandler SelectedDateChanged, Sub(sender, e) If Not Nullable.Equals(SelectedDateTime, SelectedDate) Then SelectedDateTime = SelectedDate
    End Sub

    Public Property SelectedDateTime As Date?
        Get
            Return CType(GetValue(SelectedDateTimeProperty), Date?)
        End Get
        Set(value As Date?)
            SetValue(SelectedDateTimeProperty, value)
        End Set
    End Property

    Private Shared Sub SelectedDateTimeChanged(Sender As DependencyObject, args As DependencyPropertyChangedEventArgs)
        CType(Sender, WC_DateTimePicker).SelectedValue = CType(args.NewValue, Date?)
    End Sub

End Class

''' <summary>
''' The tool tip the screens use for their help texts; adds no members to ToolTip.
''' </summary>
Public Class WC_DefaultToolTip
    Inherits ToolTip

End Class

''' <summary>
''' A block of descriptive text; adds no members to TextBlock.
''' </summary>
Public Class WC_Description
    Inherits TextBlock

End Class

''' <summary>
''' A grid column whose cells are chosen by CellContentTemplateSelector (the selection check box
''' column, for example).
''' </summary>
Public Class WC_GridViewColumn
    Inherits Telerik.Windows.Controls.GridViewColumn

    Public Property CellContentTemplateSelector As DataTemplateSelector
        Get
            Return CellTemplateSelector
        End Get
        Set(value As DataTemplateSelector)
            CellTemplateSelector = value
        End Set
    End Property

End Class

''' <summary>
''' A panel of a window; WindowWidth names the standard widths of the controls set in it.
''' </summary>
Public Class WC_WindowPanel
    Inherits StackPanel

    Public Enum WindowWidth
        [Short]
        Large
        Extended
    End Enum

End Class
