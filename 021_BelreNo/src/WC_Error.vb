''' <summary>
''' Holds the details of one error as strings already in quoted-literal form: ID, date, user,
''' database, stack trace, message, inner exception and form name. Each string setter wraps its
''' value in single quotes and doubles any quote inside it, so the getters return the quoted form
''' rather than the raw value. The constructor switches the calling thread's culture to en-US.
''' RecordError draws a number from 0 to 99, keeps nothing, and swallows any exception.
''' </summary>
Public Class WC_Error

    Private mint_WCErrorID As Integer = 0
    ''' <summary>
    ''' Each string field starts as two single quotes, the same quoted shape the setters produce.
    ''' </summary>
    Private mstr_ErrorDate As String = "''"
    Private mstr_UserName As String = "''"
    Private mstr_DBName As String = "''"
    Private mstr_StackTrace As String = "''"
    Private mstr_ErrorMessage As String = "''"
    Private mstr_InnerException As String = "''"
    Private mstr_FormName As String = "''"

    Public Property WCErrorID() As Integer
        Get
            Return mint_WCErrorID

        End Get
        Set(ByVal value As Integer)
            mint_WCErrorID = value
        End Set
    End Property

    Public Property ErrorDate() As String
        Get
            Return mstr_ErrorDate
        End Get
        Set(ByVal Value As String)
            ' For example, O'Brien is stored as 'O''Brien'. Passing a getter's result back into a
            ' setter quotes it a second time.
            mstr_ErrorDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal Value As String)
            mstr_UserName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DBName() As String
        Get
            Return mstr_DBName
        End Get
        Set(ByVal Value As String)
            mstr_DBName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property StackTrace() As String
        Get
            Return mstr_StackTrace
        End Get
        Set(ByVal Value As String)
            mstr_StackTrace = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return mstr_ErrorMessage
        End Get
        Set(ByVal Value As String)
            mstr_ErrorMessage = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property InnerException() As String
        Get
            Return mstr_InnerException
        End Get
        Set(ByVal Value As String)
            mstr_InnerException = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property FormName() As String
        Get
            Return mstr_FormName
        End Get
        Set(ByVal Value As String)
            mstr_FormName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Sub New()
        ' This changes the culture of the whole current thread, not just this object, so later
        ' culture-sensitive formatting on that thread uses en-US.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Sub RecordError()

        Try
            Dim randomGenerator As Random
            Dim randomNumber As Integer
            randomGenerator = New Random()
            ' Next(100) returns 0 through 99, and the local value is dropped when the method ends.
            randomNumber = randomGenerator.[Next](100)

        Catch ex As Exception

        End Try
    End Sub

End Class
