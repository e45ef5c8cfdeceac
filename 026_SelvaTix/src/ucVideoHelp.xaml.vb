' Acts as a help icon bound to a keyword. On first load it looks up help videos for that keyword
' and hides itself when the keyword is blank or nothing matches; otherwise it shows the first
' match's description as its tooltip. Clicking the icon opens a new fixed-size window hosting a
' ucVideoHelpWindow, which gets the same Keyword and VideoPlayer values and does the playback.
Imports System.Windows
Imports System.Windows.Input
Imports BelreNo
Imports BeltaNo

Public Class ucVideoHelp
    Inherits WC_UserControl

    Dim mstr_Keyword As String = ""
    Dim mobj_Window As Window = Nothing

    Property Keyword() As String
        Get
            Return mstr_Keyword
        End Get
        Set(ByVal value As String)
            mstr_Keyword = value
        End Set
    End Property

    Dim mint_VideoPlayer As Int32 = 0

    Public Property VideoPlayer() As Int32
        Get
            Return mint_VideoPlayer
        End Get
        Set(ByVal value As Int32)
            mint_VideoPlayer = value
        End Set
    End Property


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Me_LoadedInitially(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        ' Keyword must not be Nothing, because Trim runs before the empty check; a keyword of only
        ' spaces counts as blank.
        If Not String.IsNullOrEmpty(Keyword.Trim) Then

            Dim mgr = New WC_HelpVideoManager

            Dim videos = mgr.GetHelpVideosByKeyword(Keyword)

            If videos.Count = 0 Then
                Visibility = Windows.Visibility.Collapsed
            Else
                ToolTip = videos.Item(0).Descr
            End If

        Else
            Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    Private Sub imgHelpVideo_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelpVideo.MouseDown
        ' Each click builds another window and overwrites mobj_Window, so repeated clicks open
        ' several windows.
        mobj_Window = New Window
        mobj_Window.WindowStyle = WindowStyle.SingleBorderWindow
        mobj_Window.WindowStartupLocation = WindowStartupLocation.CenterScreen
        mobj_Window.Icon = FindResource("ri_BelbenixJack_ico")
        mobj_Window.Height = 495
        mobj_Window.Width = 730
        Dim child As New ucVideoHelpWindow

        ' These are set before Show because the child reads Keyword in its own initial-load
        ' handler.
        child.VideoPlayer = VideoPlayer
        child.Keyword = Keyword

        mobj_Window.Content = child

        mobj_Window.Show()
    End Sub

End Class
