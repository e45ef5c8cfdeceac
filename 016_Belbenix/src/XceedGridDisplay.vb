' Sets US English culture on the constructing thread, and shows only the grid columns whose field
' names are listed, hiding the rest.
Imports System.Threading
Imports System.Globalization

Public Class XceedGridDisplay
  Public Sub New()
    Dim currentCulture As CultureInfo = New CultureInfo("en-US")
    Thread.CurrentThread.CurrentCulture = currentCulture
  End Sub

  Public Sub ShowListingDataColumns(ByVal XceedGrid As Xceed.Grid.GridControl, ByVal sColumns As ArrayList)
    Dim x As Integer
    For x = 0 To XceedGrid.Columns.Count - 1
      ' Field names must match list entries exactly, including case.
      If sColumns.IndexOf(XceedGrid.Columns(x).FieldName) >= 0 Then
        XceedGrid.Columns(x).Visible = True
      Else
        XceedGrid.Columns(x).Visible = False
      End If
    Next
  End Sub
End Class
