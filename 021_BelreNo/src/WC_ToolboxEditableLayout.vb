''' <summary>
''' Carries text settings for one editable layout, from the page's virtual path and URL to the
''' layout's container name, file and directory, and has no behaviour of its own. Unlike
''' WC_PE_LayoutContainers, every setter stores the value unchanged with no SQL quoting, and every
''' field defaults to an empty string, so LayoutContainerID here is text rather than a number.
''' Nothing in the class reads, converts or checks the values; they pass between callers exactly as
''' they were assigned.
''' </summary>
Public Class WC_ToolboxEditableLayout
    Private mstr_LicKey As String = ""
    Private mstr_PageVirtualPath As String = ""
    Private mstr_PageURL As String = ""
    Private mstr_XMLDataURL As String = ""
    Private mstr_LayoutContainerName As String = ""
    Private mstr_LayoutDescription As String = ""
    Private mstr_LayoutDirectory As String = ""
    Private mstr_LayoutDisplayName As String = ""
    Private mstr_LayoutFileName As String = ""
    Private mstr_LayoutContainerID As String = ""

    Public Property LicKey() As String
        Get
            Return mstr_LicKey
        End Get
        Set(ByVal Value As String)
            mstr_LicKey = Value
        End Set
    End Property
    Public Property PageVirtualPath() As String
        Get
            Return mstr_PageVirtualPath
        End Get
        Set(ByVal Value As String)
            mstr_PageVirtualPath = Value
        End Set
    End Property
    Public Property PageURL() As String
        Get
            Return mstr_PageURL
        End Get
        Set(ByVal Value As String)
            mstr_PageURL = Value
        End Set
    End Property
    Public Property XMLDataURL() As String
        Get
            Return mstr_XMLDataURL
        End Get
        Set(ByVal Value As String)
            mstr_XMLDataURL = Value
        End Set
    End Property
    Public Property LayoutContainerName() As String
        Get
            Return mstr_LayoutContainerName
        End Get
        Set(ByVal Value As String)
            mstr_LayoutContainerName = Value
        End Set
    End Property
    Public Property LayoutDescription() As String
        Get
            Return mstr_LayoutDescription
        End Get
        Set(ByVal Value As String)
            mstr_LayoutDescription = Value
        End Set
    End Property
    Public Property LayoutDirectory() As String
        Get
            Return mstr_LayoutDirectory
        End Get
        Set(ByVal Value As String)
            mstr_LayoutDirectory = Value
        End Set
    End Property
    Public Property LayoutDisplayName() As String
        Get
            Return mstr_LayoutDisplayName
        End Get
        Set(ByVal Value As String)
            mstr_LayoutDisplayName = Value
        End Set
    End Property
    Public Property LayoutFileName() As String
        Get
            Return mstr_LayoutFileName
        End Get
        Set(ByVal Value As String)
            mstr_LayoutFileName = Value
        End Set
    End Property
    Public Property LayoutContainerID() As String
        Get
            Return mstr_LayoutContainerID
        End Get
        Set(ByVal Value As String)
            mstr_LayoutContainerID = Value
        End Set
    End Property
End Class
