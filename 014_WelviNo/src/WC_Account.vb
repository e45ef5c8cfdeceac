' Holds one account record as a set of change-notifying properties. Each setter stores the value
' in its private field and then calls the inherited OnPropertyChanged with the property's name, so
' listeners are told about the change only after the new value is readable. Nothing in the class
' checks or links the values: IDs start at 0 and strings at the empty string.
Imports System.ComponentModel
Public Class WC_Account
	Inherits WC_DataStructureBase

	''' <summary>
	''' Zero is only the starting value of a new instance, and no code in this class treats it as
	''' special.
	''' </summary>
	Private mint_ID As Integer = 0
	Private mstr_AccountNum As String = ""
	Private mstr_Descr As String = ""
	Private mint_AccountingPackageID As Integer = 0
	Private mint_CheckbookID As Integer = 0
	Private mstr_ExternalAccountId As String = ""
    <WC_DataStructureAttribute(True)>
    Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(ByVal value As Integer)
			mint_ID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AccountNum() As String
		Get
			Return mstr_AccountNum
		End Get
		Set(ByVal value As String)
			' The field is written before the notification is raised, so a handler that reads
			' AccountNum back gets the new value. Every setter here follows the same order.
			mstr_AccountNum = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccountNum"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(ByVal value As String)
			mstr_Descr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AccountingPackageID() As Integer
		Get
			Return mint_AccountingPackageID
		End Get
		Set(ByVal value As Integer)
			mint_AccountingPackageID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property CheckbookID() As Integer
		Get
			Return mint_CheckbookID
		End Get
		Set(ByVal value As Integer)
			mint_CheckbookID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CheckbookID"))
        End Set
    End Property
    <WC_DataStructureAttribute(True)>
    Public Property ExternalAccountId() As String
        Get
            Return mstr_ExternalAccountId
        End Get
        Set(ByVal value As String)
            ' Any string, including Nothing, is stored as given, with no trimming or length check.
            mstr_ExternalAccountId = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ExternalAccountId"))
        End Set
    End Property

End Class
