''' <summary>
''' Carries page metadata: title, keywords, description and two lists of related objects. Unlike the
''' sibling record classes, its setters only write the field and raise no change notification, and
''' no property carries the WC_DataStructure attribute.
''' </summary>
Public Class WC_PageMeta
    Inherits WC_DataStructureBase


    Private mstr_Title As String = ""
    ''' <summary>
    ''' Meta Title
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
        End Set
    End Property


    Private mstr_Keywords As String = ""
    ''' <summary>
    ''' Meta Keywords
    ''' </summary>
    Public Property Keywords() As String
        Get
            Return mstr_Keywords
        End Get
        Set(ByVal value As String)
            mstr_Keywords = value
        End Set
    End Property

    Private mstr_Description As String = ""
    ''' <summary>
    ''' Meta descriptions
    ''' </summary>
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists start as new empty lists, so reading them never yields Nothing unless a caller
    ''' assigns Nothing; the getter hands out the live list, so adding to it changes this object.
    ''' </summary>
    Private mlst_CanonicalLinks As New List(Of WelviNo.WC_CanonicalLink)
    Public Property CanonicalLinks() As List(Of WelviNo.WC_CanonicalLink)
        Get
            Return mlst_CanonicalLinks
        End Get
        Set(ByVal value As List(Of WelviNo.WC_CanonicalLink))
            ' Assigning replaces the reference rather than copying items, so the caller's list and
            ' this object then share one instance.
            mlst_CanonicalLinks = value
        End Set
    End Property

    Private mlst_DirectorySearchResultActions As New List(Of WelviNo.WC_DirectorySearchResultAction)
    Public Property DirectorySearchResultActions() As List(Of WelviNo.WC_DirectorySearchResultAction)
        Get
            Return mlst_DirectorySearchResultActions
        End Get
        Set(ByVal value As List(Of WelviNo.WC_DirectorySearchResultAction))
            mlst_DirectorySearchResultActions = value
        End Set
    End Property

End Class
