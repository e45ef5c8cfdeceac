' Extends Label with a style taken from an application resource at initialization and with
' dependency properties for an integer HeaderType, an overriding foreground, and text trimming and
' wrapping. Trimming and wrapping share one change callback that rebuilds an implicit TextBlock
' style in the label's own resources.
Imports System.Windows
Imports System.Windows.Controls

Public Class WC_Label
    Inherits Label


    Public Shared mobj_HeaderTypePropertyChangedCallback As PropertyChangedCallback = New System.Windows.PropertyChangedCallback(AddressOf HeaderTypeChanged)
    Public Shared mobj_HeaderTypeMetaData As PropertyMetadata = New PropertyMetadata(mobj_HeaderTypePropertyChangedCallback)
    ''' <summary>
    ''' HeaderType is an Integer with default 0, because its metadata gives only a change callback.
    ''' </summary>
    Public Shared mobj_HeaderType As DependencyProperty = DependencyProperty.Register("HeaderType", GetType(Integer), GetType(WC_Label), mobj_HeaderTypeMetaData)
    Public Property HeaderType() As Integer
        Get
            Return CType(GetValue(mobj_HeaderType), Integer)
        End Get
        Set(ByVal value As Integer)
            SetValue(mobj_HeaderType, value)
        End Set
    End Property
    Private Shared Sub HeaderTypeChanged(ByVal Sender As DependencyObject, ByVal args As DependencyPropertyChangedEventArgs)
    End Sub

    ''' <summary>
    ''' OnInitialized runs after markup attributes are applied, so when the 'rs_WC_Label' resource
    ''' exists it replaces any Style set in markup, and a resource that is not a Style makes the
    ''' cast throw.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        If WC_WPFApplicationHelper.GetResource("rs_WC_Label") IsNot Nothing Then
            Me.Style = CType(WC_WPFApplicationHelper.GetResource("rs_WC_Label"), Style)
        End If
    End Sub

    ''' <summary>
    ''' The defaults Nothing, TextTrimming.None and TextWrapping.NoWrap do not fire the callbacks,
    ''' which run only when a value changes.
    ''' </summary>
    Public Shared ReadOnly OverrideForegroundBrushProperty As DependencyProperty = DependencyProperty.Register("OverrideForegroundBrush", GetType(Media.Brush), GetType(WC_Label), New PropertyMetadata(Nothing, AddressOf OverrideForegroundBrushChanged))
    Public Shared ReadOnly TextTrimmingProperty As DependencyProperty = DependencyProperty.Register("TextTrimming", GetType(TextTrimming), GetType(WC_Label), New PropertyMetadata(TextTrimming.None, AddressOf TextLayoutChanged))
    Public Shared ReadOnly TextWrappingProperty As DependencyProperty = DependencyProperty.Register("TextWrapping", GetType(TextWrapping), GetType(WC_Label), New PropertyMetadata(TextWrapping.NoWrap, AddressOf TextLayoutChanged))

    ''' <summary>
    ''' A foreground that replaces the one the label's style gives it.
    ''' </summary>
    Public Property OverrideForegroundBrush As Media.Brush
        Get
            Return CType(GetValue(OverrideForegroundBrushProperty), Media.Brush)
        End Get
        Set(value As Media.Brush)
            SetValue(OverrideForegroundBrushProperty, value)
        End Set
    End Property

    Public Property TextTrimming As TextTrimming
        Get
            Return CType(GetValue(TextTrimmingProperty), TextTrimming)
        End Get
        Set(value As TextTrimming)
            SetValue(TextTrimmingProperty, value)
        End Set
    End Property

    Public Property TextWrapping As TextWrapping
        Get
            Return CType(GetValue(TextWrappingProperty), TextWrapping)
        End Get
        Set(value As TextWrapping)
            SetValue(TextWrappingProperty, value)
        End Set
    End Property

    Private Shared Sub OverrideForegroundBrushChanged(ByVal Sender As DependencyObject, ByVal args As DependencyPropertyChangedEventArgs)
        ' Only a non-null brush is copied, as a local value that outranks style setters; setting
        ' the property back to Nothing leaves the last brush on Foreground.
        If args.NewValue IsNot Nothing Then CType(Sender, WC_Label).Foreground = CType(args.NewValue, Media.Brush)
    End Sub

    ''' <summary>
    ''' Text content is shown in a TextBlock, so trimming and wrapping go to it through an implicit
    ''' TextBlock style in the label's resources.
    ''' </summary>
    Private Shared Sub TextLayoutChanged(ByVal Sender As DependencyObject, ByVal args As DependencyPropertyChangedEventArgs)
        Dim lobj_Label As WC_Label = CType(Sender, WC_Label)
        ' A new Style is built on each change from both current values, because a Style already in
        ' use is sealed and cannot be edited. Example: setting TextTrimming to CharacterEllipsis
        ' with wrapping untouched gives setters for CharacterEllipsis and NoWrap.
        Dim lobj_Style As New Style(GetType(TextBlock))
        lobj_Style.Setters.Add(New Setter(TextBlock.TextTrimmingProperty, lobj_Label.TextTrimming))
        lobj_Style.Setters.Add(New Setter(TextBlock.TextWrappingProperty, lobj_Label.TextWrapping))
        lobj_Label.Resources(GetType(TextBlock)) = lobj_Style
    End Sub

End Class
