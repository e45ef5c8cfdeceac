''' <summary>
''' Records one sent message by identifiers, a send date, subject and delivery status. Each property
''' carries WC_DataStructure(True), stores the value, then raises OnPropertyChanged with its own
''' name, with no validation or equality check. It has the same capwiz_id and event_id fields as
''' WC_CapWiz_Action but no recipient, alert or delivery-method fields.
''' </summary>
Public Class WC_CapWiz_Message
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	Dim mint_ProfileID As Integer = 0
	Dim mint_capwiz_id As Integer = 0
	''' <summary>
	''' Begins at a fixed date literal, not the Date default; compare with that literal to detect an
	''' unset send date.
	''' </summary>
	Dim mdte_date_sent As Date = #1/1/1900#
	Dim mint_event_id As Integer = 0
	Dim mstr_subject As String = ""
	Dim mstr_delivery_status As String = ""
	''' <summary>
	''' message_id is separate from ID; both are plain integers defaulting to 0, and nothing here
	''' ties one to the other.
	''' </summary>
	Dim mint_message_id As Integer = 0

	<WC_DataStructure(True)>
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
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
	Public Property date_sent() As Date
		Get
			Return mdte_date_sent
		End Get
		Set(value As Date)
			mdte_date_sent = value
			OnPropertyChanged("date_sent")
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
