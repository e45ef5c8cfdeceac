''' <summary>
''' Records one action as a flat set of fields: integer identifiers, a date, and strings for
''' recipient, alert text, subject, intended and actual delivery method and status. Every property
''' is marked WC_DataStructure(True), stores the assigned value in its backing field, then passes
''' its own name to OnPropertyChanged, so any listener sees the new value already in place. No
''' setter validates, trims or compares, so assigning the same value again still raises a
''' notification. Fields start at 0, an empty string or a fixed date literal rather than Nothing.
''' </summary>
Public Class WC_CapWiz_Action
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	Dim mint_ProfileID As Integer = 0
	Dim mint_capwiz_id As Integer = 0
	''' <summary>
	''' Starts at a fixed date literal rather than the Date default, so code that tests whether the
	''' action date was ever set has to compare against this same literal.
	''' </summary>
	Dim mdte_action_date As Date = #1/1/1900#
	Dim mint_event_id As Integer = 0
	''' <summary>
	''' String fields start empty, so reading one before any assignment yields an empty string
	''' rather than Nothing; a setter can still store Nothing.
	''' </summary>
	Dim mstr_recipient_full As String = ""
	Dim mstr_alert As String = ""
	Dim mstr_subject As String = ""
	Dim mstr_intended_delivery_method As String = ""
	Dim mstr_actual_delivery_method As String = ""
	Dim mstr_delivery_status As String = ""
	Dim mint_alert_id As Integer = 0
	Dim mint_message_id As Integer = 0

	<WC_DataStructure(True)>
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			' The string must match the property name exactly; renaming the property without
			' changing it leaves listeners watching a name that no longer fires.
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
	Public Property event_id() As Integer
		Get
			Return mint_event_id
		End Get
		Set(value As Integer)
			mint_event_id = value
			OnPropertyChanged("event_id")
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
