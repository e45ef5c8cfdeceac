''' <summary>
''' One entry of the action drop-down: CommonActionType picks a built-in action, with None for the
''' placeholder or a caller-handled entry; DisplayText is the text shown through DisplayMemberPath;
''' and Value carries any object the caller attaches.
''' </summary>
Public Class WC_ListViewAction

    Public Enum WC_ListViewCommonActionType
        None
        ExportToExcel
        ExportToCSV
        SaveGridState
        ClearGridState
    End Enum

    Private mobj_CommonActionType As WC_ListViewCommonActionType = WC_ListViewCommonActionType.None
    Public Property CommonActionType() As WC_ListViewCommonActionType
        Get
            Return mobj_CommonActionType
        End Get
        Set(ByVal value As WC_ListViewCommonActionType)
            mobj_CommonActionType = value
        End Set
    End Property

    Private mstr_DisplayText As String = ""
    Public Property DisplayText() As String
        Get
            Return mstr_DisplayText
        End Get
        Set(ByVal value As String)
            mstr_DisplayText = value
        End Set
    End Property

    Private mobj_Value As Object = Nothing
    Public Property Value() As Object
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As Object)
            mobj_Value = value
        End Set
    End Property

End Class
