Imports System.Windows.Controls

''' <summary>
''' Adds no members and behaves exactly as a GroupBox.
''' </summary>
Public Class WC_GroupBox
    Inherits GroupBox


    ''' <summary>
    ''' The caption shown in the group box's header.
    ''' </summary>
    Public Property GroupCaption As String
        Get
            Return If(Header Is Nothing, "", Header.ToString())
        End Get
        Set(value As String)
            Header = value
        End Set
    End Property

End Class
