''' <summary>
''' A plain holder with no change notification, so bindings will not see values changed after
''' binding.
''' </summary>
Public Class WC_WPFTabItemModel

#Region " Properties "
    Private mint_ID As Int32 = 0
    ''' <summary>
    ''' Gets or sets the ID of a tab item
    ''' </summary>
    Public Property ID() As String
        Get
            Return mint_ID
        End Get
        Set(ByVal value As String)
            mint_ID = value
        End Set
    End Property
    Private mstr_Title As String = ""
    ''' <summary>
    ''' Gets or sets the Title of a tab item
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
        End Set
    End Property
    Private mobj_Content As Object = Nothing
    ''' <summary>
    ''' Gets or sets the Content of a tab item
    ''' </summary>
    Public Property Content() As Object
        Get
            Return mobj_Content
        End Get
        Set(ByVal value As Object)
            mobj_Content = value
        End Set
    End Property
    Private mstr_ToolTip As String = ""
    ''' <summary>
    ''' Gets or sets the ToolTip of a tab item
    ''' </summary>
    Public Property ToolTip() As String
        Get
            Return mstr_ToolTip
        End Get
        Set(ByVal value As String)
            mstr_ToolTip = value
        End Set
    End Property
#End Region

End Class
