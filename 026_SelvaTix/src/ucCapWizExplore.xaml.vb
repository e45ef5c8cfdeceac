' Code-behind for the explorer user control, adding no code of its own.
Imports BeltaNo

Public Class ucCapWizExplore

End Class
