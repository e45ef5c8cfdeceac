' Task-type record (name, description, colours, cost centre, inactive flag and audit dates) built
' on WC_DataStructureBase. Each setter first stores the value in its field and then calls the
' inherited OnPropertyChanged with the property's own name, so a handler reading the property
' during the event already sees the new value. No setter compares old with new, so assigning the
' same value still raises the event. The import supplies PropertyChangedEventArgs.
Imports System.ComponentModel

Public Class WC_TaskType
    Inherits WelviNo.WC_DataStructureBase

    Private mstr_TaskType As String = ""
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Dates start at 1/1/1900 rather than Date.MinValue (1/1/0001), so a record that was never
    ''' filled in reports that date for DateCreated and DateChanged.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' Colours are held as plain strings; nothing here parses or checks them, so whatever format is
    ''' assigned is returned unchanged.
    ''' </summary>
    Private mstr_FontColor As String = ""
    Private mstr_BackColor As String = ""
    Private mint_CostCenterID As Integer = 0
    Private mbol_Inactive As Boolean = False

#Region "Properties"
    <WC_DataStructure(True)> _
    Public Property TaskType() As String
        Get
            Return mstr_TaskType
        End Get
        Set(ByVal value As String)
            mstr_TaskType = value
            ' The string passed to PropertyChangedEventArgs has to match the property name
            ' exactly, because listeners identify the changed property by that name; renaming
            ' TaskType means changing this string too.
            OnPropertyChanged(New PropertyChangedEventArgs("TaskType"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property FontColor() As String
        Get
            Return mstr_FontColor
        End Get
        Set(ByVal value As String)
            mstr_FontColor = value
            OnPropertyChanged(New PropertyChangedEventArgs("FontColor"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property BackColor() As String
        Get
            Return mstr_BackColor
        End Get
        Set(ByVal value As String)
            mstr_BackColor = value
            OnPropertyChanged(New PropertyChangedEventArgs("BackColor"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CostCenterID() As Integer
        Get
            Return mint_CostCenterID
        End Get
        Set(ByVal value As Integer)
            mint_CostCenterID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CostCenterID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

#End Region


End Class
