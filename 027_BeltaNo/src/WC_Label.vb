Imports System.Windows
Imports System.Windows.Controls

Public Class WC_Label
    Inherits Label


    Public Shared mobj_HeaderTypePropertyChangedCallback As PropertyChangedCallback = New System.Windows.PropertyChangedCallback(AddressOf HeaderTypeChanged)
    Public Shared mobj_HeaderTypeMetaData As PropertyMetadata = New PropertyMetadata(mobj_HeaderTypePropertyChangedCallback)
    ''' <summary>
    ''' The metadata gives no default, so HeaderType starts at 0.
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
    ''' <summary>
    ''' Empty, so changing HeaderType has no visible effect on the label.
    ''' </summary>
    Private Shared Sub HeaderTypeChanged(ByVal Sender As DependencyObject, ByVal args As DependencyPropertyChangedEventArgs)
    End Sub

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        ' The style applies only when the application defines rs_WC_Label. OnInitialized runs
        ' after markup properties are set, so it replaces any Style given in markup.
        If WC_WPFApplicationHelper.GetResource("rs_WC_Label") IsNot Nothing Then
            Me.Style = CType(WC_WPFApplicationHelper.GetResource("rs_WC_Label"), Style)
        End If
    End Sub

End Class
