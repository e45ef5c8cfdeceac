' Persists event price items, their affiliation codes and event price type codes by building SQL
' statement text from field values. Every string property stores its value already wrapped in
' single quotes with embedded apostrophes doubled, so the insert, update and delete methods can
' splice fields straight into the SQL. IG_EventPrice and IG_EventPriceAffCodes run their
' statements through IG_Data, and IG_EventPriceType runs its own through SqlConnection1. An event
' price row gets its ID from InsertEventPrice, and EventPriceAffCodes rows are keyed on that ID.
' DeleteEventPrice removes both the price row and its codes, but only when no sign-ups reference
' it.
Imports System.Data
Imports System.Net.Mail
Imports System.Configuration
Public Class IG_EventPrice : Inherits System.ComponentModel.Component

	''' <summary>
	''' Has no initializer, so it is 0 until InsertEventPrice stores the returned value or a caller
	''' sets EventPriceID. DeleteEventPrice refuses anything below 1.
	''' </summary>
	Dim mint_EventPriceID As Integer

	Dim mint_EventID As Integer = 0
	Dim mint_ItemNum As Integer = 0
	Dim mdec_UnitPrice As Decimal = 0
	Dim mdec_BasePrice As Decimal = 0
	Dim mdec_FlatFee As Decimal = 0
	''' <summary>
	''' The two date fields stay Nothing until their properties are set, and InsertEventPrice
	''' splices them in as they are, so set both before inserting.
	''' </summary>
	Dim mstr_DateCreated As String
	Dim mstr_DateChanged As String
	''' <summary>
	''' "''" is an empty SQL string literal, so an unset text field still adds a well-formed value
	''' to the INSERT.
	''' </summary>
	Dim mstr_Descr As String = "''"
	Dim mint_AttendeesForItem As Integer = 1
	Dim mint_Taxable As Integer = 0
	Dim mint_Public As Integer = 0
	Dim mint_Sponsorship As Integer = 0
	Dim mint_MaxItemsAvail As Integer = 0
	''' <summary>
	''' Field initializers run right after MyBase.New, before InitializeComponent switches the
	''' thread to en-US. This short date therefore uses whatever culture the thread already had.
	''' </summary>
	Dim mstr_InvoiceDateDue As String = "'" & DateTime.Today.ToShortDateString & "'"
	Dim mint_MembersOnly As Integer = 0
	Dim mint_RestrictForAffiliations As Integer = 0
	Dim mint_Expires As Integer = 0
	Dim mstr_StartDate As String = "''"
	Dim mstr_EndDate As String = "''"
	Dim mintShowAsTeaserIfRestricted As Integer = 0
	Dim mstr_TeaserMessage As String = "''"
	Dim mstr_RestrictedMessage As String = "''"


	''' <summary>
	''' Registers the component with a designer container after running the normal constructor.
	''' </summary>
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	'Component overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.
	'Do not modify it using the code editor.
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
		
		Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1
		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
	End Sub

	Public Property EventPriceID() As Integer
		Get
			Return mint_EventPriceID
		End Get
		Set(ByVal Value As Integer)
			mint_EventPriceID = Value
		End Set
	End Property
	Public Property EventID() As Integer
		Get
			Return mint_EventID
		End Get
		Set(ByVal Value As Integer)
			mint_EventID = Value
		End Set
	End Property
	Public Property ItemNum() As Integer
		Get
			Return mint_ItemNum
		End Get
		Set(ByVal Value As Integer)
			mint_ItemNum = Value
		End Set
	End Property
	Public Property UnitPrice() As Decimal
		Get
			Return mdec_UnitPrice
		End Get
		Set(ByVal Value As Decimal)
			mdec_UnitPrice = Value
		End Set
	End Property
	Public Property BasePrice() As Decimal
		Get
			Return mdec_BasePrice
		End Get
		Set(ByVal Value As Decimal)
			mdec_BasePrice = Value
		End Set
	End Property
	Public Property FlatFee() As Decimal
		Get
			Return mdec_FlatFee
		End Get
		Set(ByVal Value As Decimal)
			mdec_FlatFee = Value
		End Set
	End Property
	Public Property DateCreated() As String
		Get
			Return mstr_DateCreated
		End Get
		Set(ByVal Value As String)
			' Stores the value as a quoted SQL literal, so O'Brien becomes 'O''Brien'. The getter
			' returns the quoted form, so reading a property and assigning it back quotes it
			' twice.
			mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property DateChanged() As String
		Get
			Return mstr_DateChanged
		End Get
		Set(ByVal Value As String)
			mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(ByVal Value As String)
			mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property AttendeesForItem() As Integer
		Get
			Return mint_AttendeesForItem
		End Get
		Set(ByVal Value As Integer)
			mint_AttendeesForItem = Value
		End Set
	End Property
	Public Property Taxable() As Integer
		Get
			Return mint_Taxable
		End Get
		Set(ByVal Value As Integer)
			mint_Taxable = Value
		End Set
	End Property
	''' <summary>
	''' Backed by mint_Public, and written to the IsPublic column.
	''' </summary>
	Public Property IsPublic() As Integer
		Get
			Return mint_Public
		End Get
		Set(ByVal Value As Integer)
			mint_Public = Value
		End Set
	End Property
	Public Property IsSponsorship() As Integer
		Get
			Return mint_Sponsorship
		End Get
		Set(ByVal Value As Integer)
			mint_Sponsorship = Value
		End Set
	End Property
	Public Property MaxItemsAvail() As Integer
		Get
			Return mint_MaxItemsAvail
		End Get
		Set(ByVal Value As Integer)
			mint_MaxItemsAvail = Value
		End Set
	End Property
	Public Property InvoiceDateDue() As String
		Get
			Return mstr_InvoiceDateDue
		End Get
		Set(ByVal Value As String)
			mstr_InvoiceDateDue = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property MembersOnly() As Integer
		Get
			Return mint_MembersOnly
		End Get
		Set(ByVal Value As Integer)
			mint_MembersOnly = Value
		End Set
	End Property
	Public Property RestrictForAffiliations() As Integer
		Get
			Return mint_RestrictForAffiliations
		End Get
		Set(ByVal Value As Integer)
			mint_RestrictForAffiliations = Value
		End Set
	End Property
	Public Property Expires() As Integer
		Get
			Return mint_Expires
		End Get
		Set(ByVal Value As Integer)
			mint_Expires = Value
		End Set
	End Property
	Public Property StartDate() As String
		Get
			Return mstr_StartDate
		End Get
		Set(ByVal Value As String)
			mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property EndDate() As String
		Get
			Return mstr_EndDate
		End Get
		Set(ByVal Value As String)
			mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property ShowAsTeaserIfRestricted() As Integer
		Get
			Return mintShowAsTeaserIfRestricted
		End Get
		Set(ByVal Value As Integer)
			mintShowAsTeaserIfRestricted = Value
		End Set
	End Property
	Public Property TeaserMessage() As String
		Get
			Return mstr_TeaserMessage
		End Get
		Set(ByVal Value As String)
			mstr_TeaserMessage = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property
	Public Property RestrictedMessage() As String
		Get
			Return mstr_RestrictedMessage
		End Get
		Set(ByVal Value As String)
			mstr_RestrictedMessage = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Sub InsertEventPrice()
		Try
			' Fails before any database work when the event has not been chosen.
			If mint_EventID < 1 Then
				Throw New Exception("Event ID must be set")
			End If

			Dim myData As New IG_Data("")
			' The column list and the VALUES list must stay in the same order, because values are
			' matched by position. Numbers are written with ToString and text fields are already
			' quoted literals.
			Dim sButItemInsert As String = " Insert Into EventPrice(EventID, ItemNum, UnitPrice, BasePrice, FlatFee, DateCreated, DateChanged, Descr, AttendeesForItem, Taxable, IsPublic, IsSponsorship, MaxItemsAvail, InvoiceDateDue, MembersOnly, RestrictForAffiliations, Expires, StartDate, EndDate,ShowAsTeaserIfRestricted, TeaserMessage, RestrictedMessage)" & _
			"VALUES(" & mint_EventID.ToString & ", " & mint_ItemNum.ToString & ", " & mdec_UnitPrice.ToString & ", " & mdec_BasePrice.ToString & ", " & mdec_FlatFee.ToString & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_Descr & ", " & mint_AttendeesForItem.ToString & ", " & mint_Taxable.ToString & ", " & mint_Public & ", " & mint_Sponsorship.ToString & ", " & mint_MaxItemsAvail.ToString & ", " & mstr_InvoiceDateDue.ToString & ", " & mint_MembersOnly.ToString & ", " & mint_RestrictForAffiliations.ToString & ", " & mint_Expires.ToString & ", " & mstr_StartDate & ", " & mstr_EndDate & ", " & mintShowAsTeaserIfRestricted.ToString & ", " & mstr_TeaserMessage & ", " & mstr_RestrictedMessage & ")"
			' The value that ExecuteInsertCommand returns becomes this object's EventPriceID,
			' which is the key used by DeleteEventPrice and by EventPriceAffCodes rows.
			mint_EventPriceID = myData.ExecuteInsertCommand(sButItemInsert, Nothing, Nothing)
			myData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	Public Sub DeleteEventPrice()
		Try
			' Deletion is keyed only on EventPriceID, so it must come from InsertEventPrice or
			' from the caller.
			If mint_EventPriceID < 1 Then
				Throw New Exception("Event Price ID must be set")
			End If

			Dim myData As New IG_Data("")
			Dim int_SignUpCnt As Integer = 0

			'hopefully the coder will not set the included get codes to yes and already have sign ups, but just in case
			'we want to check before deleting the item
			int_SignUpCnt = myData.ExecuteScalarCommand("Select count(EventSignUpID) From EventSignUps Where EventPriceID = " & mint_EventPriceID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
			' Even one sign-up, a count of 1, blocks the delete, and nothing is removed.
			If int_SignUpCnt > 0 Then
				Throw New Exception("You cannot delete an Event Item that has Sign Up Records associated with it")
			End If

			Dim sButItemInsert As String = " Delete From EventPrice Where EventPriceID = " & mint_EventPriceID.ToString
			' The price row is deleted first, and its EventPriceAffCodes rows are deleted by a
			' second statement with the same ID.
			myData.ExecuteDeleteCommand(sButItemInsert, Nothing, Nothing)

			'delete secondary records
			myData.ExecuteDeleteCommand("Delete From EventPriceAffCodes Where EventPriceID =  " & mint_EventPriceID.ToString, Nothing, Nothing)

			myData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try

	End Sub

End Class

''' <summary>
''' Holds one affiliation code row linked to an event price, with methods to insert it, update it by
''' ID, and delete it by price and code.
''' </summary>
Public Class IG_EventPriceAffCodes
	Dim mint_ID As Integer = 0
	Dim mint_EventPriceID As Integer = 0
	Dim mstr_AffCode As String = "''"

	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(ByVal Value As Integer)
			mint_ID = Value
		End Set
	End Property
	Public Property EventPriceID() As Integer
		Get
			Return mint_EventPriceID
		End Get
		Set(ByVal Value As Integer)
			mint_EventPriceID = Value
		End Set
	End Property
	Public Property AffCode() As String
		Get
			Return mstr_AffCode
		End Get
		Set(ByVal Value As String)
			' Quotes the value in the same way as the IG_EventPrice text properties, so AffCode
			' always reads back with its surrounding quotes.
			mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property


	Public Sub New()
		' Sets the thread culture to en-US in the same way the component classes do.
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

	End Sub

	''' <summary>
	''' Writes the EventPriceID and AffCode fields as they are, so EventPriceID should already hold
	''' the ID of an existing event price.
	''' </summary>
	Public Sub InsertEventPriceAffCodes()
		Try
			Dim myData As New IG_Data("")
			Dim sButItemInsert As String = "Insert Into EventPriceAffCodes(EventPriceID, AffCode)" & _
																				"VALUES(" & mint_EventPriceID.ToString & ", " & mstr_AffCode & ")"
			myData.ExecuteInsertCommand(sButItemInsert, Nothing, Nothing)
			myData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try

	End Sub
	Public Sub UpdateEventPriceAffCodes()
		Try
			Dim myData As New IG_Data("")

			' Targets the row by mint_ID, so ID must be set. Both EventPriceID and AffCode are
			' overwritten from the fields.
			Dim sButItemUpdate As String = "Update EventPriceAffCodes Set EventPriceID = " & mint_EventPriceID.ToString & " , AffCode = " & mstr_AffCode & " Where ID = " & mint_ID.ToString
			myData.ExecuteUpdateCommand(sButItemUpdate, Nothing, Nothing)
			myData.Dispose()
			Exit Sub
		Catch ex As Exception
			Throw ex
		End Try

	End Sub
	''' <summary>
	''' Takes a raw code and quotes it here. Passing the AffCode property, which is already quoted,
	''' would look for 'ABC' with the quotes included and match nothing.
	''' </summary>
	Public Sub DeleteEventPriceAffCodes(ByVal iEventPriceID As Integer, ByVal sAffCode As String)
		Try
			Dim myData As New IG_Data("")
			Dim sButItemDelete As String = "Delete From EventPriceAffCodes Where EventPriceID = " & iEventPriceID.ToString & " AND AffCode = '" & sAffCode.Replace("'", "''") & "'"
			myData.ExecuteUpdateCommand(sButItemDelete, Nothing, Nothing)
			myData.Dispose()
			Exit Sub
		Catch ex As Exception
			Throw ex
		End Try

	End Sub

End Class


#Region "Event Types"
''' <summary>
''' Maintains the EventPriceType lookup table. Its methods report their outcome as a message string
''' instead of throwing.
''' </summary>
Public Class IG_EventPriceType : Inherits System.ComponentModel.Component

	Dim m_Code As String = "''"
	Dim m_Descr As String = "''"
	''' <summary>
	''' Holds the code the row had before editing. InsertCode deletes rows matching it, so an edit
	''' can rename a code.
	''' </summary>
	Dim m_CodeOLD As String = "''"

	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	'Component overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.
	'Do not modify it using the code editor.
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

		Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1
		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
	End Sub

	Public Property Code() As String
		Get
			Return m_Code
		End Get
		Set(ByVal Value As String)
			m_Code = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Property Descr() As String
		Get
			Return m_Descr
		End Get
		Set(ByVal Value As String)
			m_Descr = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Property CodeOLD() As String
		Get
			Return m_CodeOLD
		End Get
		Set(ByVal Value As String)
			m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Function InsertCode() As String
		Try
			' Code reads "''" when it was never set or was set to an empty string. In either case
			' nothing runs.
			If m_Code = "''" Then
				Return "Please have a valid code to insert"
			End If

			Dim strDest As String
			Dim strBuff As String

			' Delete and insert run as one batch. With CodeOLD 'REG' and Code 'REGX', the REG row
			' is removed and REGX is added. With CodeOLD unset, only rows with an empty code are
			' deleted before the insert.
			strDest = " Delete From EventPriceType Where EventPriceType = " & m_CodeOLD.ToString
			strBuff = " Insert Into EventPriceType(EventPriceType, Descr)" & _
				"Values(" & m_Code & ", " & m_Descr & ")"

			' strBuff starts with a space, so the two statements stay separated when they are
			' joined.
			SqlCommand1.CommandText = strDest & strBuff

			' Closes any connection left open so that Open does not fail on an already open
			' connection.
			If SqlConnection1.State = ConnectionState.Open Then
				SqlConnection1.Close()
			End If
			SqlConnection1.Open()

			SqlCommand1.ExecuteNonQuery()
			Return "Event Type Saved"
		Catch ex As Exception
			' Database errors come back as message text, so callers must compare the result with
			' the success string.
			Return ex.Message
		Finally
			' Runs on every exit, including the early validation return, when the connection was
			' never opened.
			SqlConnection1.Close()
		End Try
	End Function

	Public Function DeleteCode() As String
		Try
			If m_Code = "''" Then
				Return "Please have a valid code to delete"
			End If

			Dim strBuff As String

			' Deletes by the current Code, not by CodeOLD.
			strBuff = " Delete From EventPriceType Where EventPriceType = " & m_Code

			SqlCommand1.CommandText = strBuff

			' Follows the same close-then-open order as InsertCode, so each call starts from a
			' freshly opened connection.
			If SqlConnection1.State = ConnectionState.Open Then
				SqlConnection1.Close()
			End If
			SqlConnection1.Open()

			SqlCommand1.ExecuteNonQuery()
			Return "Event Price Type Deleted"
		Catch ex As Exception
			Return ex.Message
		Finally
			SqlConnection1.Close()
		End Try
	End Function

End Class
#End Region
