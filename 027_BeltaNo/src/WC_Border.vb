' A WPF Border that, once initialized, applies a fixed look: gray brush, no thickness, transparent
' background, square corners, 5-unit margin and padding. It adds a soft drop shadow only when Is3D
' is true.
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Effects

Public Class WC_Border
    Inherits Windows.Controls.Border

    Private mbol_Is3D As Boolean = False

    Public Sub New()
        MyBase.new()
    End Sub

    Public Property Is3D() As Boolean
        Get
            Return mbol_Is3D
        End Get
        Set(ByVal Value As Boolean)
            mbol_Is3D = Value
        End Set
    End Property

    ''' <summary>
    ''' These values are assigned after the base initialization, so any BorderBrush, Margin or
    ''' similar value set in XAML is overwritten. Is3D is read only here, so changing it later does
    ''' not add or remove the shadow.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)
        Dim BC As New System.Windows.Media.BrushConverter

        Me.BorderBrush = New SolidColorBrush(Colors.Gray)
        Me.BorderThickness = New Thickness(0.0)
        Me.Background = New SolidColorBrush(Colors.Transparent)
        Me.CornerRadius = New CornerRadius(0.0)
        Me.Margin = New Thickness(5.0)
        Me.Padding = New Thickness(5.0)

        If mbol_Is3D = True Then
            Dim DS As New System.Windows.Media.Effects.DropShadowEffect
            DS.Opacity = 0.45
            DS.ShadowDepth = 2.0
            Me.Effect = DS
        End If

    End Sub


End Class
