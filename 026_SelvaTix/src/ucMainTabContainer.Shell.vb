Partial Public Class ucMainTabContainer

    ''' <summary>
    ''' IMainTabContainer's close reports whether the tab was closed; this container's
    ''' CloseWorkSpaceTab closes it without asking, so it always reports True.
    ''' </summary>
    Private Function IMainTabContainer_CloseWorkSpaceTab(WorkspaceTabItem As BeltaNo.WC_WorkspaceTabItem) As Boolean Implements IMainTabContainer.CloseWorkSpaceTab
        CloseWorkSpaceTab(WorkspaceTabItem)
        Return True
    End Function

End Class
