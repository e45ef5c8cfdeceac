''' <summary>
''' Saves and deletes rows of the PaymentSource table through a SqlCommand bound to a SqlConnection
''' whose connection string comes from the application manager. The Code, Descr and CodeOLD setters
''' store each value as a quoted SQL literal. Callers set those properties first and then call
''' InsertCode or DeleteCode, which splice the stored literals straight into the SQL text. Both
''' methods return either a success message or the exception message as a string, instead of
''' throwing.
''' </summary>
Public Class IG_PaymentSource
	Inherits System.ComponentModel.Component

	''' <summary>
	''' Each of these fields holds a ready SQL string literal; the starting value is the same
	''' literal that assigning an empty string produces.
	''' </summary>
	Private m_Code As String = "''"
	Private m_Descr As String = "''"
	Private m_CodeOLD As String = "''"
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

		'Add any initialization after the InitializeComponent() call
	End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    ' - - - PROPERTIES
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' Doubling embedded quotes and wrapping the result in quotes turns O'Neil into
            ' 'O''Neil', so the getter returns the literal form rather than the text that was
            ' assigned.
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
    ' - - -
    Public Function InsertCode() As String
        Try

            If m_Code = "''" Then Return "You cannot insert a blank code"

            ' The delete by the old code and the insert run as one batch, so saving an edited code
            ' replaces the row; when CodeOLD was never set, the delete targets rows whose code is
            ' blank.
            Dim strDelSql As String = " Delete From PaymentSource Where PaymentSource = " & m_CodeOLD.ToString
            Dim strSql As String = " Insert Into PaymentSource(PaymentSource, Descr)" & _
                                   "Values(" & _
                                   m_Code & ", " & _
                                   m_Descr & ")"
            SqlCommand1.CommandText = strDelSql & strSql
            ' A connection left open is closed first so that Open does not fail; Finally closes it
            ' again on success and on error.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Payment Source Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Public Function DeleteCode() As String
        Try

            Dim strSql As String = " Delete From PaymentSource Where PaymentSource = " & m_Code
            SqlCommand1.CommandText = strSql
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Payment Source Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
End Class
