' A ListBox subclass that adds no members of its own.
Imports System.Windows.Controls

Public Class WC_ListBox
    Inherits ListBox


End Class
