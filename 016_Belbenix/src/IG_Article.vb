' Holds one news article's fields as ready-made SQL literals and turns them into an insert into,
' or a delete from, the NewsArticles table. Each text property setter wraps the value in single
' quotes and doubles any quote inside it, so the stored field can be pasted straight into a
' statement, and the getters return that quoted form rather than the raw value. InsertArticle
' builds its statement from these fields and hands it to a WC_Data object, keeping the number it
' returns as ArticleID. DeleteArticle runs its own statement over the connection built in
' InitializeComponent. Both report the outcome as a message string instead of throwing.
Imports BelreNo
Imports System.Data.SqlClient
Public Class IG_Article
    Inherits System.ComponentModel.Component

#Region " Component Designer Generated Code "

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
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent takes this connection's string from
    ''' WC_ApplicationManager.ApplicationInstance and also sets the calling thread's culture to
    ''' en-US, so every new instance changes that thread's culture.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString


    End Sub

#End Region
#Region "Class Level Variables"
    'Class Level Variables
    Private mstr_ArticleType As String = "''"
    ''' <summary>
    ''' Zero marks an unset ID: DeleteArticle refuses to run with it, and a successful InsertArticle
    ''' overwrites it.
    ''' </summary>
    Private mint_ArticleID As Integer = 0
    ''' <summary>
    ''' The bare pair of quotes is the empty SQL literal, and the blank checks in InsertArticle
    ''' compare against exactly this text.
    ''' </summary>
    Private mstr_ShortDescr As String = "''"
    Private mstr_LongDescr As String = "''"
    ''' <summary>
    ''' Unlike the other text fields this one starts unset, so InsertArticle relies on the caller
    ''' assigning ArticleDate first.
    ''' </summary>
    Private mstr_ArticleDate As String
    ''' <summary>
    ''' These four default to the time the instance was built, already quoted. Field initializers
    ''' run before InitializeComponent sets en-US, so the format follows whatever culture the thread
    ''' had at that moment.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_StartDate As String = "'" & Date.Now.ToString & "'"
    Private mstr_EndDate As String = "'" & Date.Now.ToString & "'"
    ''' <summary>
    ''' Written into the statement unquoted through ToString, as a plain number.
    ''' </summary>
    Private mint_Headline As Integer = 0
#End Region

#Region "Properties"

    Public Property ArticleType() As String
        Get
            Return mstr_ArticleType
        End Get
        Set(ByVal Value As String)
            ' For example, a value of it's is stored as 'it''s', which SQL reads back as it's.
            mstr_ArticleType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ShortDescription() As String
        Get
            Return mstr_ShortDescr
        End Get
        Set(ByVal Value As String)
            mstr_ShortDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LongDescription() As String
        Get
            Return mstr_LongDescr
        End Get
        Set(ByVal Value As String)
            mstr_LongDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ArticleID() As Integer
        Get
            Return mint_ArticleID
        End Get
        Set(ByVal Value As Integer)
            mint_ArticleID = Value
        End Set
    End Property

    Public Property ArticleDate() As String
        Get
            Return mstr_ArticleDate
        End Get
        Set(ByVal Value As String)
            mstr_ArticleDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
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

    Public Property Headline() As Integer
        Get
            Return mint_Headline
        End Get
        Set(ByVal Value As Integer)
            mint_Headline = Value
        End Set
    End Property

#End Region
#Region "Functions"
    'Concatenates SQL Function
    Public Function InsertArticle() As String

        Dim TransCmd As String
        ' Trim acts on the quoted text, so only an empty or never-set value yields the bare quote
        ' pair. A value of spaces becomes ' ' and passes this check.
        If Trim(mstr_ShortDescr) = "''" Then
            Return "Short Description may not be blank"
        End If

        ' Compared without Trim, so only an exact empty or unset value is rejected.
        If mstr_LongDescr = "''" Then
            Return "Long Description may not be blank"
        End If

        ' The column list and the value list must stay in the same order. Any field added to one
        ' must be added at the same position in the other.
        TransCmd = "Insert Into NewsArticles(ShortDescr, ArticleDate, ArticleType, LongDescr, DateCreated, DateChanged, StartDate, EndDate, Headline)" & _
                           "Values(" & mstr_ShortDescr & ", " & mstr_ArticleDate & ", " & mstr_ArticleType & ", " & mstr_LongDescr & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_StartDate & ", " & mstr_EndDate & ", " & mint_Headline.ToString & ")"

        Try
            Dim lobj_Data As New WC_Data(String.Empty)
            ' The value returned by ExecuteInsertCommand becomes this object's ArticleID, so a
            ' later DeleteArticle on the same instance targets it.
            mint_ArticleID = lobj_Data.ExecuteInsertCommand(TransCmd, Nothing, Nothing)

            Return "Article Saved"
        Catch ex As Exception
            ' Failures come back as the exception's message, so callers must tell success from
            ' error by comparing the text.
            Return ex.Message
        Finally

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function


    Public Function DeleteArticle() As String
        ' Without this guard the statement would target ArticleID 0.
        If mint_ArticleID = 0 Then
            Return "ArticleID Property Must Be set"
        End If

        'Concatenates SQL String
        Dim TransCmd As String = "Delete From NewsArticles Where ArticleID = " & mint_ArticleID.ToString

        Me.SqlCommand1.CommandText = TransCmd

        Try
            'Execute Sql command
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            ' Closing first means a connection left open by an earlier call does not make Open
            ' throw.
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Article Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
#End Region
End Class
