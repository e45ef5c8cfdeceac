' Holds one record that links three integer profile identifiers under its own ID. It is a
' change-notifying object built on WC_DataStructureBase. Each setter stores the new value and then
' raises a property-changed notification through the base class, so bound listeners see every
' assignment, even one that repeats the current value.
Imports System.ComponentModel

Public Class WC_AdProfileMapping
    Inherits WC_DataStructureBase

    Dim mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The literal name must match the property name exactly, so renaming the property
            ' without updating this string leaves listeners waiting on a name that never fires.
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property

    Dim mint_CorpProfileID As Integer = 0
    <WC_DataStructure(True)>
    Public Property CorpProfileID As Integer
        Get
            Return mint_CorpProfileID
        End Get
        Set(value As Integer)
            mint_CorpProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CorpProfileID"))
        End Set
    End Property


    Dim mint_ClientProfileID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ClientProfileID As Integer
        Get
            Return mint_ClientProfileID
        End Get
        Set(value As Integer)
            mint_ClientProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ClientProfileID"))
        End Set
    End Property

    Dim mint_ChamberProfileID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ChamberProfileID As Integer
        Get
            Return mint_ChamberProfileID
        End Get
        Set(value As Integer)
            mint_ChamberProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChamberProfileID"))
        End Set
    End Property

End Class
