' Declares the summary control's class, which adds no code-behind members.
Imports BeltaNo
Imports ElsaRo

Public Class ucExcelImportSummary
End Class
