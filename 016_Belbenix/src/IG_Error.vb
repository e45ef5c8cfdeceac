''' <summary>
''' Gathers the details of one error as plain strings and hands them to an external exception
''' logger. Unlike the database classes, the setters store values as given, with no quoting. The
''' constructor starts every field as an empty string and sets the current thread's culture to
''' en-US. RecordError passes the date, user, form, message, inner exception and stack trace, plus
''' the fixed tag "smartclient", but does not pass DBName or WCErrorID.
''' </summary>
Public Class IG_Error

#Region "Class Property Declarations"
	Private mint_WCErrorID As Integer
	Private mstr_ErrorDate As String
	Private mstr_UserName As String
	Private mstr_DBName As String
	Private mstr_StackTrace As String
	Private mstr_ErrorMessage As String
	Private mstr_InnerException As String
	Private mstr_FormName As String


	Public Property WCErrorID() As Integer
		Get
			Return mint_WCErrorID
		End Get
		Set(ByVal Value As Integer)
			mint_WCErrorID = Value
		End Set
	End Property


	Public Property ErrorDate() As String
		Get
			Return mstr_ErrorDate
		End Get
		Set(ByVal Value As String)
			mstr_ErrorDate = Value
		End Set
	End Property


	Public Property UserName() As String
		Get
			Return mstr_UserName
		End Get
		Set(ByVal Value As String)
			mstr_UserName = Value
		End Set
	End Property


	Public Property DBName() As String
		Get
			Return mstr_DBName
		End Get
		Set(ByVal Value As String)
			mstr_DBName = Value
		End Set
	End Property


	Public Property StackTrace() As String
		Get
			Return mstr_StackTrace
		End Get
		Set(ByVal Value As String)
			mstr_StackTrace = Value
		End Set
	End Property


	Public Property ErrorMessage() As String
		Get
			Return mstr_ErrorMessage
		End Get
		Set(ByVal Value As String)
			mstr_ErrorMessage = Value
		End Set
	End Property


	Public Property InnerException() As String
		Get
			Return mstr_InnerException
		End Get
		Set(ByVal Value As String)
			mstr_InnerException = Value
		End Set
	End Property


	Public Property FormName() As String
		Get
			Return mstr_FormName
		End Get
		Set(ByVal Value As String)
			mstr_FormName = Value
		End Set
	End Property

#End Region 'Class Property Declarations
#Region "Class Procedure Declarations"
	Public Sub New()
		mint_WCErrorID = 0
		mstr_ErrorDate = ""
		mstr_UserName = ""
		mstr_DBName = ""
		mstr_StackTrace = ""
		mstr_ErrorMessage = ""
		mstr_InnerException = ""
		mstr_FormName = ""
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
	End Sub

	Public Sub RecordError()

		' Any exception raised while logging is caught and ignored, so a logging failure never
		' reaches the caller.
		Try

			Dim rnd As New Random()
			Dim intAux As Integer = rnd.Next(100)

			' The application-wide LogExceptions flag controls sending; when it is false,
			' RecordError sends nothing.
			If BelreNo.WC_ApplicationManager.ApplicationInstance.LogExceptions Then
				SyvaLio.ExceptionLogger.ExceptionLoggerClient.LogAsync(mstr_ErrorDate, mstr_UserName, mstr_FormName, mstr_ErrorMessage, mstr_InnerException, mstr_StackTrace, "smartclient")
			End If

		Catch ex As Exception
			'do nothing
		End Try

	End Sub

#End Region 'Class Procedure Declarations

End Class
