' Image that acts as a two-state toggle, swapping between the imgPlus and imgMinus images held in
' its resources and raising the bubbling routed event OnCheckedChanged. Every path that changes
' state goes through the IsChecked setter, which refreshes Source and raises the event.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Partial Public Class WC_ToggleImageButton : Inherits System.Windows.Controls.Image

    ''' <summary>
    ''' Handlers are stored on the routed event, so ancestors can also listen for it as it bubbles.
    ''' </summary>
    Public Custom Event OnCheckedChanged As RoutedEventHandler
        AddHandler(value As RoutedEventHandler)
            Me.AddHandler(OnCheckedChangedEvent, value)
        End AddHandler
        RemoveHandler(value As RoutedEventHandler)
            Me.RemoveHandler(OnCheckedChangedEvent, value)
        End RemoveHandler
        RaiseEvent(sender As Object, e As RoutedEventArgs)
            Me.RaiseEvent(e)
        End RaiseEvent
    End Event

    Private m_IsChecked As Boolean = False
    Private m_CheckedImage As String = "/Images/greenminus.png"
    Private m_UncheckedImage As String = "/Images/greenplus.png"

    Public Shared ReadOnly OnCheckedChangedEvent As RoutedEvent = _
    EventManager.RegisterRoutedEvent("OnCheckedChanged", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(WC_ToggleImageButton))

    ''' <summary>
    ''' InitializeComponent must run first so the resources are loaded; the control then starts
    ''' unchecked, showing imgPlus. Each of these resources must be an Image, or the cast fails.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Source = CType(Me.Resources("imgPlus"), Image).Source
    End Sub

    ''' <summary>
    ''' The setter raises OnCheckedChanged even when the new value equals the old one.
    ''' </summary>
    Public Property IsChecked() As Boolean
        Set(value As Boolean)
            m_IsChecked = value

            UpdateImage()
            Dim objRouteEventArgs As RoutedEventArgs = New RoutedEventArgs(OnCheckedChangedEvent)
            Me.RaiseEvent(objRouteEventArgs)
        End Set
        Get
            Return m_IsChecked
        End Get
    End Property

    ''' <summary>
    ''' Picks imgMinus when checked and imgPlus otherwise.
    ''' </summary>
    Public ReadOnly Property ButtonImagePath() As ImageSource
        Get
            Dim ic As ImageSourceConverter = New ImageSourceConverter()
            Dim path As String = String.Empty

            If (m_IsChecked) Then
                Return CType(Me.Resources("imgMinus"), Image).Source
            Else
                Return CType(Me.Resources("imgPlus"), Image).Source
            End If
        End Get
    End Property

    ''' <summary>
    ''' Flips IsChecked, whose setter already updates Source and raises the event, and then does
    ''' both again, so listeners receive the event twice per toggle.
    ''' </summary>
    Private Sub btnButton_Click(sender As Object, e As RoutedEventArgs)

        If (m_IsChecked) Then
            IsChecked = False
        Else
            IsChecked = True
        End If

        Me.Source = Me.ButtonImagePath
        Dim objRouteEventArgs As RoutedEventArgs = New RoutedEventArgs(OnCheckedChangedEvent)
        Me.RaiseEvent(objRouteEventArgs)

    End Sub

    ''' <summary>
    ''' Same toggle sequence as btnButton_Click.
    ''' </summary>
    Private Sub imgButton_MouseUp(sender As Object, e As Windows.Input.MouseButtonEventArgs)

        If (m_IsChecked) Then
            IsChecked = False
        Else
            IsChecked = True
        End If
        UpdateImage()
        Dim objRouteEventArgs As RoutedEventArgs = New RoutedEventArgs(OnCheckedChangedEvent)
        Me.RaiseEvent(objRouteEventArgs)

    End Sub

    Private Sub UpdateImage()
        Me.Source = Me.ButtonImagePath
    End Sub

End Class
