''' <summary>
''' Records one action tied to a profile: identifiers, action date, recipient, alert, subject,
''' intended and actual delivery methods, delivery status, alert_id and message_id. It matches
''' WC_CapWiz_Action field for field except that it has no event_id. Each property carries
''' WC_DataStructure(True) and its setter stores the value before raising OnPropertyChanged with the
''' property's name, so listeners read the new value.
''' </summary>
Public Class WC_CapWiz_ProfileAction
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	Dim mint_ProfileID As Integer = 0
	Dim mint_capwiz_id As Integer = 0
	''' <summary>
	''' Defaults to a fixed date literal, not the Date default; test against that literal to spot an
	''' unset action date.
	''' </summary>
	Dim mdte_action_date As Date = #1/1/1900#
	Dim mstr_recipient_full As String = ""
	Dim mstr_alert As String = ""
	Dim mstr_subject As String = ""
	''' <summary>
	''' Intended and actual delivery methods are separate strings; nothing compares them or updates
	''' delivery_status when they differ.
	''' </summary>
	Dim mstr_intended_delivery_method As String = ""
	Dim mstr_actual_delivery_method As String = ""
	Dim mstr_delivery_status As String = ""
	''' <summary>
	''' alert_id and message_id are integers defaulting to 0, stored apart from the alert and
	''' subject text, so the text and ids can disagree if only one is set.
	''' </summary>
	Dim mint_alert_id As Integer = 0
	Dim mint_message_id As Integer = 0

	<WC_DataStructure(True)>
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			' Notifications fire on every assignment, even when the value is unchanged, since the
			' setter does not compare old and new.
			OnPropertyChanged("ID")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(value As Integer)
			mint_ProfileID = value
			OnPropertyChanged("ProfileID")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property capwiz_id() As Integer
		Get
			Return mint_capwiz_id
		End Get
		Set(value As Integer)
			mint_capwiz_id = value
			OnPropertyChanged("capwiz_id")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property action_date() As Date
		Get
			Return mdte_action_date
		End Get
		Set(value As Date)
			mdte_action_date = value
			OnPropertyChanged("action_date")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property recipient_full() As String
		Get
			Return mstr_recipient_full
		End Get
		Set(value As String)
			mstr_recipient_full = value
			OnPropertyChanged("recipient_full")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property alert() As String
		Get
			Return mstr_alert
		End Get
		Set(value As String)
			mstr_alert = value
			OnPropertyChanged("alert")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property subject() As String
		Get
			Return mstr_subject
		End Get
		Set(value As String)
			mstr_subject = value
			OnPropertyChanged("subject")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property intended_delivery_method() As String
		Get
			Return mstr_intended_delivery_method
		End Get
		Set(value As String)
			mstr_intended_delivery_method = value
			OnPropertyChanged("intended_delivery_method")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property actual_delivery_method() As String
		Get
			Return mstr_actual_delivery_method
		End Get
		Set(value As String)
			mstr_actual_delivery_method = value
			OnPropertyChanged("actual_delivery_method")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property delivery_status() As String
		Get
			Return mstr_delivery_status
		End Get
		Set(value As String)
			mstr_delivery_status = value
			OnPropertyChanged("delivery_status")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property alert_id() As Integer
		Get
			Return mint_alert_id
		End Get
		Set(value As Integer)
			mint_alert_id = value
			OnPropertyChanged("alert_id")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property message_id() As Integer
		Get
			Return mint_message_id
		End Get
		Set(value As Integer)
			mint_message_id = value
			OnPropertyChanged("message_id")
		End Set
	End Property
End Class
