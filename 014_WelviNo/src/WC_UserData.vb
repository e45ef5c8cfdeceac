' Holds one record of per-computer data: the computer and login name, a creation date, the current
' and new WC version strings, a day count, and flags for the choice made about updating. The class
' derives from WC_DataStructureBase and tags each property WC_DataStructure(True). After storing a
' value, each setter calls OnPropertyChanged with a freshly built PropertyChangedEventArgs
' carrying the property's name, rather than the bare string form the other types here use. The
' Imports line makes the full System.ComponentModel qualification in the setters optional.
Imports System.ComponentModel
Public Class WC_UserData : Inherits WC_DataStructureBase

    Private mint_UserDataID As Integer = 0
    Private mstr_ComputerName As String = ""
    Private mstr_ComputerUsername As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mstr_WCVersionCurrent As String = ""
    Private mstr_WCVersionNew As String = ""
    ''' <summary>
    ''' A plain integer with no range check; it is not counted down or computed from DateCreated
    ''' here.
    ''' </summary>
    Private mint_DaysUntilAbsoluteUpdate As Integer = 0
    ''' <summary>
    ''' SelectedUpdateNow and SelectedUpdateLater are separate booleans, not one choice, so both can
    ''' be True or both False; whoever sets them must keep them consistent.
    ''' </summary>
    Private mbol_SelectedUpdateNow As Boolean = False
    Private mbol_SelectedUpdateLater As Boolean = False
    Private mbol_ReceivedMustUpdateNotice As Boolean = False


    <WC_DataStructure(True)>
    Public Property UserDataID() As Integer
        Get
            Return mint_UserDataID
        End Get
        Set(value As Integer)
            mint_UserDataID = value
            ' A new event-args object is built on every set, even when the value is unchanged,
            ' since no comparison guards the call.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UserDataID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ComputerName() As String
        Get
            Return mstr_ComputerName
        End Get
        Set(value As String)
            mstr_ComputerName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ComputerName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ComputerUsername() As String
        Get
            Return mstr_ComputerUsername
        End Get
        Set(value As String)
            mstr_ComputerUsername = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ComputerUsername"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    ''' <summary>
    ''' WCVersionCurrent and WCVersionNew are stored as given and never compared here; an equal pair
    ''' does not change any flag.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property WCVersionCurrent() As String
        Get
            Return mstr_WCVersionCurrent
        End Get
        Set(value As String)
            mstr_WCVersionCurrent = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WCVersionCurrent"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property WCVersionNew() As String
        Get
            Return mstr_WCVersionNew
        End Get
        Set(value As String)
            mstr_WCVersionNew = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WCVersionNew"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DaysUntilAbsoluteUpdate() As Integer
        Get
            Return mint_DaysUntilAbsoluteUpdate
        End Get
        Set(value As Integer)
            mint_DaysUntilAbsoluteUpdate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DaysUntilAbsoluteUpdate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SelectedUpdateNow() As Boolean
        Get
            Return mbol_SelectedUpdateNow
        End Get
        Set(value As Boolean)
            mbol_SelectedUpdateNow = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SelectedUpdateNow"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SelectedUpdateLater() As Boolean
        Get
            Return mbol_SelectedUpdateLater
        End Get
        Set(value As Boolean)
            mbol_SelectedUpdateLater = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SelectedUpdateLater"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReceivedMustUpdateNotice() As Boolean
        Get
            Return mbol_ReceivedMustUpdateNotice
        End Get
        Set(value As Boolean)
            ' Like the other flags, this starts False and changes only by assignment; nothing here
            ' ties it to DaysUntilAbsoluteUpdate reaching 0.
            mbol_ReceivedMustUpdateNotice = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReceivedMustUpdateNotice"))
        End Set
    End Property
End Class
