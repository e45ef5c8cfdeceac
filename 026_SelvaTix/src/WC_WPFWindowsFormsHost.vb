Imports System.Windows.Controls
Imports System.Windows

Public Class WC_WPFWindowsFormsHost
    Inherits System.Windows.Forms.Integration.WindowsFormsHost

#Region " Class - Global Declarations "

    ''' <summary>
    ''' The cache starts at -1. Computed offsets are never negative because the overlap lies inside
    ''' the control, so the first scroll event always applies a region.
    ''' </summary>
    Private _topLeftX As Integer = -1
    Private _topLeftY As Integer = -1
    Private _bottomRightX As Integer = -1
    Private _bottomRightY As Integer = -1
    Private _registeredScrollViewerList As List(Of ScrollViewer)

    'This keep track of whether the Dispose method has been
    'has been called. The method can be called multiple time
    'and this variable ensure that resources are free once
    Private _disposed As Boolean = False

#End Region

#Region " Class - External Win32 API - SetWindowRegion API "

    <System.Runtime.InteropServices.DllImport("GDI32.DLL", EntryPoint:="CreateRectRgn")>
    Private Shared Function CreateRectRgn(x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer) As IntPtr
    End Function

    <System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="SetWindowRgn", SetLastError:=True)>
    Private Shared Function SetWindowRgn(hWnd As IntPtr, hRgn As IntPtr, bRedraw As Boolean) As Integer
    End Function

#End Region

#Region " Class Form Control - Default Constructer "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Class Form Control - Dispose Method "

    ''' <summary>
    ''' Handlers are detached only on the first disposing call. The base class is disposed even if
    ''' detaching throws.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal bDisposing As Boolean)
        If bDisposing Then
            Try
                'If not already disposed and optional list has been created. 
                'Then detach from any registered scroll container
                If Not _disposed And Not IsNothing(_registeredScrollViewerList) Then
                    'The list will go out of scope and should be garabage collected
                    'but you don't know how ScrollViewer is implememented so
                    'better play safe by explicity removing event handler
                    For Each scrollViewer As ScrollViewer In _registeredScrollViewerList
                        RemoveHandler scrollViewer.ScrollChanged, AddressOf ScrollHandler
                    Next
                End If

                'set dispose flag
                _disposed = True
            Finally
                MyBase.Dispose(bDisposing)
            End Try
        End If
    End Sub

#End Region

#Region " Class Form Control - Register / Deregister Scroll Viewer / Scroll Handler Methods "

    ''' <summary>
    ''' Registering the same viewer twice attaches the handler twice and lists the viewer twice;
    ''' each unregister removes one of each.
    ''' </summary>
    Public Sub RegisterScrollViewer(ByVal scrollViewer As ScrollViewer)
        If IsNothing(scrollViewer) Then Throw New ArgumentNullException("scollViwer")

        'Add scroll view ancestor to list (if not already)
        If IsNothing(_registeredScrollViewerList) Then _registeredScrollViewerList = New List(Of ScrollViewer)(3)

        'if the scroll viewer is scrollen then your event handler will be called
        AddHandler scrollViewer.ScrollChanged, AddressOf ScrollHandler
        _registeredScrollViewerList.Add(scrollViewer)
    End Sub

    ''' <summary>
    ''' The list is only created by RegisterScrollViewer, so this must follow at least one
    ''' registration on this instance.
    ''' </summary>
    Public Sub UnregisterScrollViewer(ByVal scrollViewer As ScrollViewer)
        If IsNothing(scrollViewer) Then Throw New ArgumentNullException("scollViwer")

        'stop the event handler being called when the scroll viewer is scrolled
        RemoveHandler scrollViewer.ScrollChanged, AddressOf ScrollHandler
        _registeredScrollViewerList.Remove(scrollViewer)
    End Sub

    Private Sub ScrollHandler(ByVal sender As Object, ByVal ea As ScrollChangedEventArgs)
        ' Get the presentation source to access the root visual (window isn't always rootvisual)
        Dim presentationSource As PresentationSource = PresentationSource.FromVisual(Me)
        ' Without a presentation source the host is not connected to a window, so there is nothing
        ' to clip against.
        If IsNothing(presentationSource) Then Exit Sub

        ' Get the root visual (window) to get the correct transform
        Dim rootVisual As Media.Visual = presentationSource.RootVisual
        If IsNothing(rootVisual) Then Exit Sub

        ' Get scrollviewer and child rectangle relative to the rootvisiual
        Dim scrollViewer As ScrollViewer = CType(sender, ScrollViewer)

        ' In case the scroll is not an ancestor of the window (probably impossible, but just in case)
        If Not scrollViewer.IsDescendantOf(rootVisual) Then Exit Sub

        ' The viewport size covers only the visible content area, so scroll bars are left outside
        ' the clip.
        Dim scrollViewerInRootVisualRect As Rect = scrollViewer.TransformToAncestor(rootVisual).TransformBounds(New Rect(0, 0, scrollViewer.ViewportWidth, scrollViewer.ViewportHeight))
        'Note: Windows Forms location must be adjusted to include padding
        Dim graphicsControlRect As Rect = Me.TransformToAncestor(rootVisual).TransformBounds(New Rect(Me.Padding.Left, Me.Padding.Top, Me.RenderSize.Width, Me.RenderSize.Height))

        Dim clipRect As Rect = Rect.Intersect(scrollViewerInRootVisualRect, graphicsControlRect)

        ' Clipping rectangle coordinates relative to containing window
        Dim windowClippingTopLeftX As Integer = 0
        Dim windowClippingTopLeftY As Integer = 0
        Dim windowClippingBottomRightX As Integer = 0
        Dim windowClippingBottomRightY As Integer = 0

        ' Rect.Intersect yields Rect.Empty when the viewport and the control do not overlap. The
        ' region then stays 0,0,0,0, which hides the whole form.
        If clipRect <> Rect.Empty Then
            ' Offsets are taken from the control's own top-left. With the control at (100,50) and
            ' the overlap from (100,80) to (400,300), the region is (0,30) to (300,250).
            windowClippingTopLeftX = CInt(clipRect.TopLeft.X - graphicsControlRect.TopLeft.X)
            windowClippingTopLeftY = CInt(clipRect.TopLeft.Y - graphicsControlRect.TopLeft.Y)
            windowClippingBottomRightX = CInt(clipRect.BottomRight.X - graphicsControlRect.TopLeft.X)
            windowClippingBottomRightY = CInt(clipRect.BottomRight.Y - graphicsControlRect.TopLeft.Y)
        End If

        ' If clipping rectangle has changed then apply this to the underlying windows form
        If _topLeftX <> windowClippingTopLeftX OrElse
            _topLeftY <> windowClippingTopLeftY OrElse
            _bottomRightX <> windowClippingBottomRightX OrElse
            _bottomRightY <> windowClippingBottomRightY Then
            ' Cache clipping rectagle
            _topLeftX = windowClippingTopLeftX
            _topLeftY = windowClippingTopLeftY
            _bottomRightX = windowClippingBottomRightX
            _bottomRightY = windowClippingBottomRightY

            ' Get clipping rectahle region from OS
            Dim clipRegionHandle As IntPtr = CreateRectRgn(_topLeftX, _topLeftY, _bottomRightX, _bottomRightY)

            ' Apply the clipping rectangle region
            SetWindowRgn(Me.Handle, clipRegionHandle, True)
        End If
    End Sub

#End Region

End Class
