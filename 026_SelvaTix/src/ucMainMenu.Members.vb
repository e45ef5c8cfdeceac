' The two member variables of ucMainMenu that stood in its designer piece ucMainMenu.vb (left out of
' the build: ucMainMenu.xaml now declares the menu's item fields that it held).
Partial Public Class ucMainMenu

	' set up client/server passing.
	Private _webApiClient As SyvaLio.WebAPIClient

	Private mobj_HomeIcon As Object

End Class
