' Holds one report's descriptive record: title, description, file and link strings, a change
' stamp, sort and menu text, visibility flags and a list of category tags. Every setter stores its
' field and then calls OnPropertyChanged. Most pass a PropertyChangedEventArgs built from the
' property name, while the HideFor flags and IsCustomReport pass the bare name string. Tags is the
' list itself, and TagsText is a comma-joined view over it: reading joins the Tag values, and
' writing clears the same list and rebuilds it from the text, stamping each new tag with the
' current ReportID. Tags, TagsText and IsCustomReport carry no WC_DataStructure attribute.
Imports System.ComponentModel

Public Class WC_ReportMeta
    Inherits WC_DataStructureBase

    Private mint_ReportID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ReportID As Integer
        Get
            Return mint_ReportID
        End Get
        Set(value As Integer)
            mint_ReportID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReportID"))
        End Set
    End Property

    ''' <summary>
    ''' String fields default to an empty string, not Nothing, so readers need no null check unless
    ''' a caller assigns Nothing.
    ''' </summary>
    Private mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged(New PropertyChangedEventArgs("Title"))
        End Set
    End Property

    Private mstr_Descr As String = ""
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    Private mstr_Notes As String = ""
    <WC_DataStructure(True)>
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    Private mstr_FileName As String = ""
    <WC_DataStructure(True)>
    Public Property FileName As String
        Get
            Return mstr_FileName
        End Get
        Set(value As String)
            mstr_FileName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FileName"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the fixed date 1/1/1900 rather than Date.MinValue or today.
    ''' </summary>
    Private mdte_DateChanged As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    Private mstr_ChangedBy As String = ""
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    Private mstr_LocationURL As String = ""
    <WC_DataStructure(True)>
    Public Property LocationURL As String
        Get
            Return mstr_LocationURL
        End Get
        Set(value As String)
            mstr_LocationURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("LocationURL"))
        End Set
    End Property

    Private mstr_HelpLink As String = ""
    <WC_DataStructure(True)>
    Public Property HelpLink As String
        Get
            Return mstr_HelpLink
        End Get
        Set(value As String)
            mstr_HelpLink = value
            OnPropertyChanged(New PropertyChangedEventArgs("HelpLink"))
        End Set
    End Property

    Private mstr_ThumbnailURL As String = ""
    <WC_DataStructure(True)>
    Public Property ThumbnailURL As String
        Get
            Return mstr_ThumbnailURL
        End Get
        Set(value As String)
            mstr_ThumbnailURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("ThumbnailURL"))
        End Set
    End Property

    Private mstr_IconURL As String = ""
    <WC_DataStructure(True)>
    Public Property IconURL As String
        Get
            Return mstr_IconURL
        End Get
        Set(value As String)
            mstr_IconURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("IconURL"))
        End Set
    End Property

    Private mbol_TopReport As Boolean = False
    <WC_DataStructure(True)>
    Public Property TopReport As Boolean
        Get
            Return mbol_TopReport
        End Get
        Set(value As Boolean)
            mbol_TopReport = value
            OnPropertyChanged(New PropertyChangedEventArgs("TopReport"))
        End Set
    End Property

    Private mbol_ShowMetaData As Boolean = False
    <WC_DataStructure(True)>
    Public Property ShowMetaData As Boolean
        Get
            Return mbol_ShowMetaData
        End Get
        Set(value As Boolean)
            mbol_ShowMetaData = value
            OnPropertyChanged(New PropertyChangedEventArgs("ShowMetaData"))
        End Set
    End Property

    Private mstr_SortPrefix As String = ""
    <WC_DataStructure(True)>
    Public Property SortPrefix As String
        Get
            Return mstr_SortPrefix
        End Get
        Set(value As String)
            mstr_SortPrefix = value
            OnPropertyChanged(New PropertyChangedEventArgs("SortPrefix"))
        End Set
    End Property

    Private mstr_CurrentMenuText As String = ""
    <WC_DataStructure(True)>
    Public Property CurrentMenuText As String
        Get
            Return mstr_CurrentMenuText
        End Get
        Set(value As String)
            mstr_CurrentMenuText = value
            OnPropertyChanged(New PropertyChangedEventArgs("CurrentMenuText"))
        End Set
    End Property

    Private mstr_CodeMenuName As String = ""
    <WC_DataStructure(True)>
    Public Property CodeMenuName As String
        Get
            Return mstr_CodeMenuName
        End Get
        Set(value As String)
            mstr_CodeMenuName = value
            OnPropertyChanged(New PropertyChangedEventArgs("CodeMenuName"))
        End Set
    End Property

    ''' <summary>
    ''' Created empty with each instance, so TagsText can be read or written right away. Assigning
    ''' Nothing through Tags makes both TagsText accessors throw.
    ''' </summary>
    Private mobj_Tags As New List(Of WC_ReportMetaCategoryTag)
    Public Property Tags As List(Of WC_ReportMetaCategoryTag)
        Get
            Return mobj_Tags
        End Get
        Set(value As List(Of WC_ReportMetaCategoryTag))
            mobj_Tags = value
            OnPropertyChanged(New PropertyChangedEventArgs("Tags"))
        End Set
    End Property

    ''' <summary>
    ''' Not backed by a field of its own: both accessors work on mobj_Tags, so the text and the list
    ''' cannot drift apart.
    ''' </summary>
    Public Property TagsText As String
        Get
            Dim str_Result As String = ""
            For Each obj_CurrentTag In Me.Tags
                ' A result that is still empty or only spaces is replaced rather than appended to,
                ' so blank leading tags drop out. Tags "", "A", "B" give "A, B", just as "A", "B"
                ' do, while "A", "", "B" give "A, , B".
                If str_Result.Trim = "" Then
                    str_Result = obj_CurrentTag.Tag
                Else
                    str_Result = str_Result & ", " & obj_CurrentTag.Tag
                End If
            Next
            Return str_Result
        End Get
        Set(value As String)
            ' Clears the existing list object rather than replacing it, so any caller holding the
            ' Tags list sees it rebuilt. Only TagsText is reported as changed, not Tags.
            mobj_Tags.Clear()
            ' Split keeps surrounding spaces and empty pieces: "A, B" yields tags "A" and " B", ""
            ' yields one empty tag, and "A,,B" yields three. A Nothing value throws after the list
            ' has already been cleared.
            Dim lst_StringArray As String() = value.Split(","c)
            For Each str_NewTagText In lst_StringArray
                Dim obj_NewTag As New WC_ReportMetaCategoryTag
                obj_NewTag.Tag = str_NewTagText
                ' ReportID is copied at the moment of the call, so set ReportID before TagsText;
                ' changing it later leaves the existing tags with the old value. ID is left at its
                ' default of 0.
                obj_NewTag.ReportID = Me.ReportID
                obj_NewTag.ReportTagID = 0
                mobj_Tags.Add(obj_NewTag)
            Next
            OnPropertyChanged(New PropertyChangedEventArgs("TagsText"))
        End Set
    End Property

    ''' <summary>
    ''' All three HideFor flags start False; only this one states it, and the other two rely on the
    ''' Boolean default.
    ''' </summary>
    Private mbol_HideForSyvaTixCore As Boolean = False
    <WC_DataStructure(True)>
    Public Property HideForSyvaTixCore As Boolean
        Get
            Return mbol_HideForSyvaTixCore
        End Get
        Set(value As Boolean)
            mbol_HideForSyvaTixCore = value
            OnPropertyChanged("HideForSyvaTixCore")
        End Set
    End Property

    Private mbol_HideForSyvaTixUnify As Boolean
    <WC_DataStructure(True)>
    Public Property HideForSyvaTixUnify As Boolean
        Get
            Return mbol_HideForSyvaTixUnify
        End Get
        Set(value As Boolean)
            mbol_HideForSyvaTixUnify = value
            OnPropertyChanged("HideForSyvaTixUnify")
        End Set
    End Property

    Private mbol_HideForSyvaTixAccelerate As Boolean
    <WC_DataStructure(True)>
    Public Property HideForSyvaTixAccelerate As Boolean
        Get
            Return mbol_HideForSyvaTixAccelerate
        End Get
        Set(value As Boolean)
            mbol_HideForSyvaTixAccelerate = value
            OnPropertyChanged("HideForSyvaTixAccelerate")
        End Set
    End Property

    ''' <summary>
    ''' Set only through its property; no other member of this class reads it.
    ''' </summary>
    Private mbol_IsCustomReport As Boolean = False
    Public Property IsCustomReport As Boolean
        Get
            Return mbol_IsCustomReport
        End Get
        Set(value As Boolean)
            mbol_IsCustomReport = value
            OnPropertyChanged("IsCustomReport")
        End Set
    End Property

    ''' <summary>
    ''' Does nothing beyond the field initializers, which already give each instance its defaults
    ''' and an empty Tags list.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
