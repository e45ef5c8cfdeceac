' Carries client version details in a change-notifying object over WC_DataStructureBase: a group
' name, two version strings, a server name and URL, and two change dates. Unlike the other records
' in this document, none of its properties carries the WC_DataStructure attribute. Each setter
' assigns, then notifies by property name.
Imports System.ComponentModel

Public Class WC_SmartClientVersionInfo
    Inherits WC_DataStructureBase

    Dim mstr_VersionGroup As String = ""
    ''' <summary>
    ''' Versions are kept as plain strings, so nothing here parses or orders them, and any
    ''' comparison between versions is left to the caller.
    ''' </summary>
    Public Property VersionGroup As String
        Get
            Return mstr_VersionGroup
        End Get
        Set(value As String)
            mstr_VersionGroup = value
            OnPropertyChanged(New PropertyChangedEventArgs("VersionGroup"))
        End Set
    End Property

    Dim mstr_SelvaTixEXEVersion As String = ""
    Public Property SelvaTixEXEVersion As String
        Get
            Return mstr_SelvaTixEXEVersion
        End Get
        Set(value As String)
            mstr_SelvaTixEXEVersion = value
            OnPropertyChanged(New PropertyChangedEventArgs("SelvaTixEXEVersion"))
        End Set
    End Property

    ''' <summary>
    ''' The notification passes the string SetupeEXEVersion, so listeners and bindings must use that
    ''' name exactly as written.
    ''' </summary>
    Dim mstr_SetupeEXEVersion As String = ""
    Public Property SetupeEXEVersion As String
        Get
            Return mstr_SetupeEXEVersion
        End Get
        Set(value As String)
            mstr_SetupeEXEVersion = value
            OnPropertyChanged(New PropertyChangedEventArgs("SetupeEXEVersion"))
        End Set
    End Property

    Dim mstr_ServerName As String = ""
    Public Property ServerName As String
        Get
            Return mstr_ServerName
        End Get
        Set(value As String)
            mstr_ServerName = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServerName"))
        End Set
    End Property

    Dim mstr_ServerURL As String = ""
    Public Property ServerURL As String
        Get
            Return mstr_ServerURL
        End Get
        Set(value As String)
            mstr_ServerURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("ServerURL"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Date.Now, the full date and time at construction, so an unset instance reports
    ''' when it was created rather than an empty date. The version strings, by contrast, stay empty
    ''' until assigned.
    ''' </summary>
    Dim mstr_SelvaTixEXEDateChanged As Date = Date.Now
    Public Property SelvaTixEXEDateChanged As Date
        Get
            Return mstr_SelvaTixEXEDateChanged
        End Get
        Set(value As Date)
            mstr_SelvaTixEXEDateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("SelvaTixEXEDateChanged"))
        End Set
    End Property

    Dim mstr_SetupEXEDateChanged As Date = Date.Now
    Public Property SetupEXEDateChanged As Date
        Get
            Return mstr_SetupEXEDateChanged
        End Get
        Set(value As Date)
            mstr_SetupEXEDateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("SetupEXEDateChanged"))
        End Set
    End Property

End Class
