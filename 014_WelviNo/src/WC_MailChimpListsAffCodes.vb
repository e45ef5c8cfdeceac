' Holds an integer Id and an AffCode string as one record. Each setter stores the new value in its
' private field and then calls OnPropertyChanged with that property's name.
Option Strict On
Option Explicit On
Option Infer Off

Imports System

Public Class WC_MailChimpListsAffCodes
	Inherits WC_DataStructureBase
	
	Dim mint_Id As Integer = 0
	Dim mstr_AffCode As String = ""
	
	Public Sub New()
		
		End Sub
		
	<WC_DataStructure(true)> _
	Public Property Id as Integer
		Get
			Return mint_Id
		End Get
		Set(value as Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(true)> _
	Public Property AffCode as String
		Get
			Return mstr_AffCode
		End Get
		Set(value as String)
			mstr_AffCode = value
			OnPropertyChanged("AffCode")
		End Set
	End Property
	
	End Class
