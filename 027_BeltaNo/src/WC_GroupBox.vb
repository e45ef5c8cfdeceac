Imports System.Windows.Controls

''' <summary>
''' Adds no members and behaves exactly as a GroupBox.
''' </summary>
Public Class WC_GroupBox
    Inherits GroupBox

End Class
