Imports System.Windows.Controls

''' <summary>
''' A tab of the main workspace: its Header is a WC_WorkspaceTabHeader holding HeaderLabel and the
''' close button, Title names the tab (tabs are found by title) and ID numbers it.
''' </summary>
Public Class WC_WorkspaceTabItem
    Inherits WC_TabItem

    Private mstr_Title As String = ""
    Private mint_ID As Integer = 0
    Private mobj_HeaderLabel As WC_Label = Nothing

    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
        End Set
    End Property

    Public Property HeaderLabel As WC_Label
        Get
            Return mobj_HeaderLabel
        End Get
        Set(value As WC_Label)
            mobj_HeaderLabel = value
        End Set
    End Property

End Class

''' <summary>
''' The header grid of a workspace tab (label in column 0, close button in column 1).
''' </summary>
Public Class WC_WorkspaceTabHeader
    Inherits Grid

End Class

''' <summary>
''' The "x" button that closes a workspace tab.
''' </summary>
Public Class WC_WorkspaceCloseButton
    Inherits Button

End Class
