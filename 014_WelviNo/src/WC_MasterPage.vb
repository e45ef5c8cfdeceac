''' <summary>
''' Holds the path of one master page file and enumerates the theme, layout type and page type
''' choices. The path setter, unlike setters on the other WC_DataStructureBase types, raises no
''' change notification.
''' </summary>
Public Class WC_MasterPage
    Inherits WC_DataStructureBase

    Private mstr_MasterPageFilePath As String = ""

    Public Property MasterPageFilePath As String
        Get
            Return mstr_MasterPageFilePath
        End Get
        Set(ByVal value As String)
            mstr_MasterPageFilePath = value
        End Set
    End Property

    Public Enum WC_MasterPageTheme
        Reset = 0
        FitzRoy = 1
        Summit = 2
        Trango = 3
    End Enum
    Public Enum WC_MasterPageThemeType
        none = 0
        basic1column = 1
        basic2column = 2
        basic1columnfull = 3
        basic2columnfull = 4
        training = 5
        belbenix_default = 6
    End Enum
    Public Enum WC_MasterPageType
        Theme = 0
        Standalone = 1
    End Enum
End Class
