' Holds one event type record: its type text, a description, two timestamps and a public flag.
' Each setter stores the value and then raises a change notification named after the property
' through the base class, and the name string must match the property for bindings to refresh.
Imports System.ComponentModel

Public Class WC_EventTypes
    Inherits WC_DataStructureBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' EventType is a string that starts empty; nothing here checks its format or whether it is
    ''' unique.
    ''' </summary>
    Private mstr_EventType As String = ""
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Both timestamps start at a fixed sentinel date literal until they are set.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' New event types start out not public.
    ''' </summary>
    Private mbol_IsPublic As Boolean = False

    <WC_DataStructure(True)> _
    Public Property EventType() As String
        Get
            Return mstr_EventType
        End Get
        Set(ByVal Value As String)
            mstr_EventType = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("EventType"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            mdte_DateChanged = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property IsPublic() As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(ByVal Value As Boolean)
            mbol_IsPublic = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("IsPublic"))
        End Set
    End Property
End Class
