' Presents editable Twitter settings in a WPF user control and links the account to a browser for
' connecting or viewing its profile. On load, the control binds its DataContext to a view of the
' settings table, then shows the profile picture if API access exists. Each handler creates its
' own IG_Twitter. The only shared state is that DataView, which Save casts back to get its table.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls

#End Region

Partial Public Class TwitterSettings
	Inherits UserControl

	Sub New()

		' This call is required by the designer.
		InitializeComponent()

	End Sub

	Private Sub UserControl_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

		Dim twitter As New IG_Twitter()
		' The binding is done before the Try, so a failure loading the profile still leaves the
		' settings editable.
		DataContext = twitter.GetTwitterSettings().DefaultView

		' Any exception from authentication or image loading is caught and ignored, leaving the
		' image empty.
		Try

			If twitter.HasTwitterAPIAccess() Then
				twitter.Authenticate()
				Dim imgURL As String = twitter.TwitterObject.AccountInformation().ProfileImageUrl

				Dim bi3 As New System.Windows.Media.Imaging.BitmapImage()
				' BitmapImage.UriSource must be in a BeginInit/EndInit block
				bi3.BeginInit()
				' UriKind.Absolute makes a relative or malformed URL throw, which the empty Catch
				' absorbs.
				bi3.UriSource = New Uri(imgURL, UriKind.Absolute)
				bi3.EndInit()
				imgTwitterProfile.Source = bi3

				' The profile button is wired only when access exists; otherwise it is hidden
				' instead.
				AddHandler btnProfileImage.Click, AddressOf btnProfileImage_Click
			Else
				btnProfileImage.Visibility = Visibility.Hidden
			End If

		Catch ex As Exception

		End Try
	End Sub

	Private Sub btnConnect_Click(sender As Object, e As RoutedEventArgs) Handles btnConnect.Click
		Dim twitter As New IG_Twitter()

		Dim url As String = twitter.GetAuthenticationURL()

		System.Diagnostics.Process.Start(url)
	End Sub

	Private Sub btnProfileImage_Click(sender As Object, e As RoutedEventArgs)
		Dim twitter As New IG_Twitter()

		twitter.Authenticate()
		Dim url As String = "http://twitter.com/" & twitter.TwitterObject.AccountInformation().ScreenName.Trim()

		System.Diagnostics.Process.Start(url)
	End Sub

	Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
		Dim twitter As New IG_Twitter()

		If MessageBox.Show("Are you sure you want to save these twitter settings?", "Message", MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
			' This relies on DataContext still being the DataView set in Loaded, so edits made
			' through the bindings are saved.
			twitter.SaveTwitterSettings(CType(DataContext, DataView).Table)
			MessageBox.Show("Settings Saved.")
		End If
	End Sub

End Class
