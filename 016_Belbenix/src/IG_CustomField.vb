' Keeps one custom field's attributes as ready-made SQL string literals and writes them to the
' CUSTOMFIELDS table, or deletes a field together with its dependent rows. Each string setter
' wraps the value in single quotes and doubles embedded quotes, so getters return the quoted form
' and the insert splices the fields straight into the statement text. InsertCustomField and
' DeleteCustomField each open the shared SqlConnection1, run SqlCommand1 and close the connection
' in Finally. They report success or the exception message as a returned string rather than
' throwing.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports BelreNo
Public Class IG_CustomField
	Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()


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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
		Dim appreader As New System.Configuration.AppSettingsReader
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1
		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
	End Sub
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

#End Region
#Region " Properties "
	Private mint_CustomFieldID As Integer
	''' <summary>
	''' Defaults to '' (an empty SQL string), so an unset field still yields a valid literal in the
	''' insert.
	''' </summary>
	Private mstr_Name As String = "''"
	Private mstr_DisplayType As String = "''"
	Private mstr_Descr As String = "''"
	Private mstr_DataType As String = "''"
	Private mstr_ChangedBy As String = "''"
	''' <summary>
	''' Evaluated when the instance is created, after MyBase.New but before InitializeComponent sets
	''' the en-US culture. The date text therefore follows whatever culture the thread had at that
	''' moment.
	''' </summary>
	Private mstr_DateCreated As String = "'" & DateTime.Now.ToString & "'"
	Private mstr_DateChanged As String = "'" & DateTime.Now.ToString & "'"

	Public Property DisplayType() As String
		Get
			Return mstr_DisplayType
		End Get
		Set(ByVal Value As String)
			mstr_DisplayType = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Property Name() As String
		Get
			Return mstr_Name
		End Get
		Set(ByVal Value As String)
			' Example: setting "it's" stores 'it''s', quotes included, and the getter returns that
			' quoted text.
			mstr_Name = "'" & Replace(Value, "'", "''") & "'"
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

	Public Property CustomFieldID() As Integer
		Get
			Return mint_CustomFieldID
		End Get
		Set(ByVal Value As Integer)
			mint_CustomFieldID = Value
		End Set
	End Property

	Public Property DataType() As String
		Get
			Return mstr_DataType
		End Get
		Set(ByVal Value As String)
			mstr_DataType = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Public Property ChangedBy() As String
		Get
			Return mstr_ChangedBy
		End Get
		Set(ByVal Value As String)
			mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

#End Region

	Public Function InsertCustomField() As String
		Dim str_SQL As String = "INSERT INTO CUSTOMFIELDS(Name, Descr, DisplayType, DataType, DateCreated, DateChanged, ChangedBy)" & _
																"VALUES(" & mstr_Name & ", " & mstr_Descr & ", " & mstr_DisplayType & ", " & mstr_DataType & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")"

		Me.SqlCommand1.CommandText = str_SQL

		Try

			' Closes a connection left open, so that Open below does not throw on an already open
			' connection.
			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If

			Me.SqlConnection1.Open()
			Me.SqlCommand1.ExecuteNonQuery()

			Dim mstr_ID As String = ""
			' Reads the identity on the same still-open connection right after the insert. It must
			' run before Finally closes the connection.
			Me.SqlCommand1.CommandText = "Select @@Identity"
			mstr_ID = Me.SqlCommand1.ExecuteScalar.ToString
			Return "Custom Field Saved - ID " & mstr_ID

		Catch ex As Exception
			Return ex.Message
		Finally
			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If
		End Try

	End Function

	Public Function DeleteCustomField() As String
		' CustomFieldID defaults to 0, so a delete without setting it returns this message and
		' runs no SQL.
		If mint_CustomFieldID = Nothing Or mint_CustomFieldID = 0 Then
			Return "Custom Field ID Property Must Be set"
		End If

		Dim str_SQL As String = " DELETE FROM CustomFields WHERE CustomFieldID = " & mint_CustomFieldID.ToString
		Dim str_SQL1 As String = " DELETE FROM CustomFieldValues WHERE CustomFieldID = " & mint_CustomFieldID.ToString
		Dim str_SQL2 As String = " DELETE FROM ProfileCustomFields WHERE CustomFieldID = " & mint_CustomFieldID.ToString

		' The three statements run as one batch, each starting with a space so they stay separate.
		' For ID 5 the text reads " DELETE FROM CustomFields WHERE CustomFieldID = 5 DELETE FROM
		' CustomFieldValues ...".
		Me.SqlCommand1.CommandText = str_SQL & str_SQL1 & str_SQL2

		Try

			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If

			Me.SqlConnection1.Open()
			Me.SqlCommand1.ExecuteNonQuery()
			Return "Custom Field Deleted"
		Catch ex As Exception
			Return ex.Message
		Finally
			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If
		End Try
	End Function

End Class
