' Describes an ad unit type as an integer key, a short type string, a description and an inactive
' flag, in a change-notifying object derived from WC_DataStructureBase. Each setter assigns its
' field before raising the notification, so a handler that reads the property back sees the new
' value.
Imports System.ComponentModel

Public Class WC_AdUnitType
    Inherits WC_DataStructureBase

    Dim mint_AdUnitTypeID As Int32 = 0
    <WC_DataStructure(True)>
    Public Property AdUnitTypeID As Int32
        Get
            Return mint_AdUnitTypeID
        End Get
        Set(value As Int32)
            mint_AdUnitTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdUnitTypeID"))
        End Set
    End Property

    Dim mstr_AdUnitType As String = ""
    <WC_DataStructure(True)>
    Public Property AdUnitType As String
        Get
            Return mstr_AdUnitType
        End Get
        Set(value As String)
            mstr_AdUnitType = value
            OnPropertyChanged(New PropertyChangedEventArgs("AdUnitType"))
        End Set
    End Property

    Dim mstr_Descr As String = ""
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

    ''' <summary>
    ''' A new instance starts with the flag False until a caller sets it.
    ''' </summary>
    Dim mbol_Inactive As Boolean = False
    <WC_DataStructure(True)>
    Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

End Class
