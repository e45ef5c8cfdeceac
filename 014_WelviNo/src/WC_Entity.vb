' Defines the record for one entity: integer EntityID, ProfileID and EntityTypeID, plus the
' strings AffCode, NationalID, LogoURL and Descr, all marked WC_DataStructure(True). Each setter
' stores the value and then passes a PropertyChangedEventArgs built from the property name to
' OnPropertyChanged. The System.ComponentModel import supplies that event-args type. Integers
' start at 0 and strings at an empty string, so a getter returns Nothing only after a caller has
' assigned Nothing.
Imports System.ComponentModel



Public Class WC_Entity
    Inherits WC_DataStructureBase

    Private mint_EntityID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_EntityID = value
            ' The name string is not checked against the property by the compiler. Renaming the
            ' property without updating the string would make listeners receive a name that no
            ' longer exists.
            OnPropertyChanged(New PropertyChangedEventArgs("EntityID"))
        End Set
    End Property

    Private mint_ProfileID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    Private mint_EntityTypeID As Integer = 0
    <WC_DataStructure(True)> _
    Public Property EntityTypeID() As Integer
        Get
            Return mint_EntityTypeID
        End Get
        Set(ByVal value As Integer)
            mint_EntityTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EntityTypeID"))
        End Set
    End Property

    Private mstr_AffCode As String = ""
    <WC_DataStructure(True)> _
    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal value As String)
            ' String setters store the value exactly as given, with no trimming or format check.
            ' Nothing and empty strings are kept unchanged.
            mstr_AffCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCode"))
        End Set
    End Property

    Private mstr_NationalID As String = ""
    <WC_DataStructure(True)> _
    Public Property NationalID() As String
        Get
            Return mstr_NationalID
        End Get
        Set(ByVal value As String)
            mstr_NationalID = value
            OnPropertyChanged(New PropertyChangedEventArgs("NationalID"))
        End Set
    End Property

    Private mstr_LogoURL As String = ""
    <WC_DataStructure(True)> _
    Public Property LogoURL() As String
        Get
            Return mstr_LogoURL
        End Get
        Set(ByVal value As String)
            mstr_LogoURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("LogoURL"))
        End Set
    End Property

    Private mstr_Descr As String = ""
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

End Class
