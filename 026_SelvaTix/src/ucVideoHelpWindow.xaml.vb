' Fills the help video window. On first load it looks up videos by Keyword, titles the hosting
' window after the first match and navigates the embedded browser to its URL; otherwise it hides
' the browser. It hooks the host window's Closed event so the browser is disposed when the window
' closes.
Imports System.Windows
Imports BelreNo
Imports BeltaNo

Public Class ucVideoHelpWindow
    Inherits WC_UserControl

    Dim mstr_Keyword As String = ""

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

        If Not String.IsNullOrEmpty(Keyword.Trim) Then

            Dim mgr = New WC_HelpVideoManager

            Dim videos = mgr.GetHelpVideosByKeyword(Keyword)

            If videos.Count > 0 Then

                wbBrowser.Visibility = Visibility.Visible

                With videos.Item(0)

                    ' Parent must be a Window, as when ucVideoHelp sets this control as a window's
                    ' Content, or the cast throws.
                    DirectCast(Parent, Window).Title = .Title

                    ' The Uri constructor throws if URL is not a valid absolute URI.
                    Dim uri = New Uri(.URL)

                    Call wbBrowser.Navigate(uri)


                    AddHandler DirectCast(Parent, Window).Closed, AddressOf Me_Close

                End With

            Else
                wbBrowser.Visibility = Windows.Visibility.Hidden
            End If

        Else
            wbBrowser.Visibility = Windows.Visibility.Hidden
        End If

    End Sub

    Private Sub Me_Close(sender As Object, e As System.EventArgs)
        wbBrowser.Dispose()
    End Sub

End Class
