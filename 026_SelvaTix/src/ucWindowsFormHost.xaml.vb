' Embeds a Windows Forms form inside a WPF user control through a WindowsFormsHost. The form is
' assigned through WindowsForm before the control first loads. On load it becomes a borderless,
' docked child, is shown and is placed in the host. Each later size change detaches it, resizes
' the host to the parent grid and attaches it again. When the form closes, its workspace tab is
' removed; when the workspace closes, the form and host are disposed.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports BeltaNo

Public Class ucWindowsFormHost
	Inherits WC_UserControl

#Region "Event Handlers"

	Public Sub New()
		MyBase.New()

		InitializeComponent()

	End Sub


	Private Sub UserControl_LoadedInitally(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally

		If mobj_WindowsForm IsNot Nothing Then
			AddHandler mobj_WindowsForm.FormClosed, AddressOf WindowsFormClosed

			SetFormSettings()

			mobj_WindowsForm.Show()
			wfhMainContainer.Child = mobj_WindowsForm

			' The system control colour becomes an opaque WPF brush, so the area around the form
			' matches the form's background.
			Dim bgClr As System.Drawing.Color = System.Drawing.SystemColors.Control
			MyBase.Background = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(bgClr.R, bgClr.G, bgClr.B))

		End If

	End Sub

	Private Sub UserControl_SizeChanged(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.SizeChanged
		SizeWindowsForm()
	End Sub

	Private Sub UserControl_OnWorkspaceClosing(sender As Object, e As System.Windows.RoutedEventArgs) Handles MyBase.OnWorkspaceClosing

		If mobj_WindowsForm IsNot Nothing AndAlso Not mobj_WindowsForm.IsDisposed Then
			mobj_WindowsForm.Dispose()
			mobj_WindowsForm = Nothing
		End If

		grdWinForm.Children.Clear()
		wfhMainContainer.Dispose()

	End Sub

	Private Sub WindowsFormClosed(sender As Object, e As EventArgs)

		Dim form As System.Windows.Forms.Form = CType(sender, System.Windows.Forms.Form)
		If form IsNot Nothing Then

			If IsWorkSpaceControl Then
				'Close the tab in the workspace if this control is hosted in the workspace.
				WC_WPFApplicationHelper.ShowStatusProgressBar()
				' A form with empty Text uses the overload with no argument; otherwise the tab is
				' chosen by the form's caption.
				If DirectCast(sender, System.Windows.Forms.Form).Text = "" Then
					WC_WPFApplicationHelper.RemoveWorkSpaceTab()
				Else
					WC_WPFApplicationHelper.RemoveWorkSpaceTab(DirectCast(sender, System.Windows.Forms.Form).Text)
				End If
				WC_WPFApplicationHelper.StopStatusProgressBar()
			End If

			RemoveHandler form.FormClosed, AddressOf WindowsFormClosed

		End If

	End Sub

#End Region


	Private mobj_WindowsForm As Windows.Forms.Form
	Public Property WindowsForm() As System.Windows.Forms.Form
		Get
			Return mobj_WindowsForm
		End Get
		Set(value As System.Windows.Forms.Form)
			mobj_WindowsForm = value

		End Set
	End Property

	Private Sub SetFormSettings()

		mobj_WindowsForm.AutoScroll = True
		' A top-level form cannot be added as a child control, so TopLevel must be False before
		' the form is placed in the host.
		mobj_WindowsForm.TopLevel = False
		mobj_WindowsForm.FormBorderStyle = Forms.FormBorderStyle.None
		mobj_WindowsForm.ControlBox = True
		mobj_WindowsForm.KeyPreview = True
		mobj_WindowsForm.Dock = System.Windows.Forms.DockStyle.Fill
		mobj_WindowsForm.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None


	End Sub

	Public Sub SizeWindowsForm()

		If mobj_WindowsForm IsNot Nothing Then
			' The form is attached again only when the grid has a non-zero size and the form is
			' not disposed.
			wfhMainContainer.Child = Nothing

			'Get the Height and Width of the container control.
			Dim mainControlHeight As Double = CType(wfhMainContainer.Parent, Grid).ActualHeight
			Dim mainControlWidth As Double = CType(wfhMainContainer.Parent, Grid).ActualWidth

			If mainControlHeight > 0 And mainControlWidth > 0 Then
				wfhMainContainer.Height = mainControlHeight
				wfhMainContainer.Width = mainControlWidth

				SetFormSettings()

				If Not mobj_WindowsForm.IsDisposed Then
					wfhMainContainer.Child = mobj_WindowsForm
					mobj_WindowsForm.Focus()
				End If

			End If

		End If

	End Sub

	Public Shared Sub ScaleForm(WindowsForm As System.Windows.Forms.Form)

		Using g As System.Drawing.Graphics = WindowsForm.CreateGraphics()
			Dim scale As Single = 1
			' The scale is DpiX divided by 96, so 144 DPI gives 1.5; at 96 DPI or lower it stays
			' 1.
			If g.DpiX > 96 Then
				scale = g.DpiX / 96
			End If

			If WindowsForm.AutoScaleDimensions = WindowsForm.CurrentAutoScaleDimensions Then
				WindowsForm.Scale(scale)
			End If
		End Using

	End Sub

End Class
