' A record for one help video: ID, title, description, video URL, thumbnail URL, a keyword, KBURL
' and an active flag. Every property is tagged with WC_DataStructure(True), and each setter raises
' change notification through the base class with a PropertyChangedEventArgs named after the
' property. This follows the same pattern as WC_GridState.
Imports System.ComponentModel
Public Class WC_HelpVideo
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' A new video starts with ID 0 and empty text fields, so 0 is what an unassigned ID reads as.
    ''' </summary>
    Private mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property

    Private mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title() As String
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
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    ''' <summary>
    ''' URL, ThumbnailURL and KBURL are stored exactly as given; nothing here checks or rewrites
    ''' them.
    ''' </summary>
    Private mstr_URL As String = ""
    <WC_DataStructure(True)>
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
            OnPropertyChanged(New PropertyChangedEventArgs("URL"))
        End Set
    End Property

    Private mstr_ThumbnailURL As String = ""
    <WC_DataStructure(True)>
    Public Property ThumbnailURL() As String
        Get
            Return mstr_ThumbnailURL
        End Get
        Set(value As String)
            mstr_ThumbnailURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("ThumbnailURL"))
        End Set
    End Property

    ''' <summary>
    ''' A single string held as-is, with no splitting into separate keywords in this class.
    ''' </summary>
    Private mstr_Keyword As String = ""
    <WC_DataStructure(True)>
    Public Property Keyword() As String
        Get
            Return mstr_Keyword
        End Get
        Set(value As String)
            mstr_Keyword = value
            OnPropertyChanged(New PropertyChangedEventArgs("Keyword"))
        End Set
    End Property

    Private mstr_KBURL As String = ""
    <WC_DataStructure(True)>
    Public Property KBURL() As String
        Get
            Return mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("KBURL"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so a newly created video stays inactive until Active is set to True.
    ''' </summary>
    Private mbol_Active As Boolean = False
    <WC_DataStructure(True)>
    Public Property Active() As Boolean
        Get
            Return mbol_Active
        End Get
        Set(value As Boolean)
            mbol_Active = value
            OnPropertyChanged(New PropertyChangedEventArgs("Active"))
        End Set
    End Property

End Class
