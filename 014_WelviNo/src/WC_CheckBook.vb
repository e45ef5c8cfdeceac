' Describes one checkbook record: its numeric identifier, its name, the owning bank's identifier,
' the bank account number, and a second identifier kept as text. Each setter writes its field and
' then raises OnPropertyChanged with the property's name, and no value is checked or converted.
Imports System.ComponentModel

Public Class WC_CheckBook
    Inherits WC_DataStructureBase

    Private mint_CheckbookID As Integer = 0
    Private mstr_CheckbookName As String = ""
    Private mint_BankID As Integer = 0
    ''' <summary>
    ''' The account number is a string, so leading zeros and separators are kept exactly as given.
    ''' </summary>
    Private mstr_BankAccountNumber As String = ""
    ''' <summary>
    ''' This identifier is text while CheckbookID is an integer; the two are set separately and
    ''' nothing here keeps them in step.
    ''' </summary>
    Private mstr_MDGPCheckbookID As String = ""

#Region " Properties "
    <WC_DataStructure(True)>
    Public Property CheckbookID As Integer
        Get
            Return mint_CheckbookID
        End Get
        Set(value As Integer)
            mint_CheckbookID = value
            ' The event follows the write and fires on every set, even when the same number is
            ' assigned again.
            OnPropertyChanged(New PropertyChangedEventArgs("CheckbookID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CheckbookName As String
        Get
            Return mstr_CheckbookName
        End Get
        Set(value As String)
            mstr_CheckbookName = value
            OnPropertyChanged(New PropertyChangedEventArgs("CheckbookName"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BankID As Integer
        Get
            Return mint_BankID
        End Get
        Set(value As Integer)
            mint_BankID = value
            OnPropertyChanged(New PropertyChangedEventArgs("BankID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BankAccountNumber As String
        Get
            Return mstr_BankAccountNumber
        End Get
        Set(value As String)
            mstr_BankAccountNumber = value
            OnPropertyChanged(New PropertyChangedEventArgs("BankAccountNumber"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property MDGPCheckbookID As String
        Get
            Return mstr_MDGPCheckbookID
        End Get
        Set(value As String)
            mstr_MDGPCheckbookID = value
            OnPropertyChanged(New PropertyChangedEventArgs("MDGPCheckbookID"))
        End Set
    End Property

#End Region
End Class
