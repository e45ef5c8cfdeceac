' Saves, creates and removes ListingCategory rows through a component that owns one SqlCommand and
' one SqlConnection. The connection string comes from WC_ApplicationManager.ApplicationInstance
' when the component is built. The property setters hold field values as quoted SQL literals,
' which are concatenated into each statement. UpdateCode, InsertCode and DeleteCode each close the
' connection if it is open, reopen it, run their text on SqlCommand1 and close it again in
' Finally. Each reports its outcome as a returned string, either a fixed success message or the
' exception's message, instead of throwing. InsertCode also reads the new key back into
' CategoryID.
Imports BelreNo
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class IG_Category
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, so InitializeComponent creates the command and
        ' connection before the component is added to the container.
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

    ''' <summary>
    ''' All three data methods share this one command and connection; each call replaces the command
    ''' text, so one instance runs one statement at a time.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

    ''' <summary>
    ''' These fields start as the empty-string literal ''. InsertCode compares m_Code against
    ''' exactly this text to detect that no code was set.
    ''' </summary>
    Dim m_Code As String = "''"
    Dim m_Descr As String = "''"
    Dim m_Keywords As String = "''"
    Dim m_SICCode As String = "''"
    Dim m_NAICSCode As String = "''"
    Dim m_OtherCode1 As String = "''"
    Dim m_OtherCode2 As String = "''"
    Dim m_URl As String = "''"
    ''' <summary>
    ''' Expires is written into the SQL as a bare number.
    ''' </summary>
    Dim m_Expires As Integer = 0
    ''' <summary>
    ''' Defaults to the quoted literal '1/1/1900', so an unset expiry still yields a literal. The
    ''' setter quotes whatever text it is given without parsing it.
    ''' </summary>
    Dim m_DateExpires As String = "'1/1/1900'"
    Dim m_StandardCategoryID As Integer = 0
    Dim m_CategoryID As Integer = 0
#Region "Properties"
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            m_Code = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property Keywords() As String
        Get
            Return m_Keywords
        End Get
        Set(ByVal Value As String)
            m_Keywords = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property OtherCode1() As String
        Get
            Return m_OtherCode1
        End Get
        Set(ByVal Value As String)
            m_OtherCode1 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property OtherCode2() As String
        Get
            Return m_OtherCode2
        End Get
        Set(ByVal Value As String)
            m_OtherCode2 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property SICCode() As String
        Get
            Return m_SICCode
        End Get
        Set(ByVal Value As String)
            m_SICCode = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property NAICSCode() As String
        Get
            Return m_NAICSCode
        End Get
        Set(ByVal Value As String)
            m_NAICSCode = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property URL() As String
        Get
            Return m_URl
        End Get
        Set(ByVal Value As String)
            m_URl = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property Expires() As Integer
        Get
            Return m_Expires
        End Get
        Set(ByVal Value As Integer)
            m_Expires = Value
        End Set
    End Property

    Public Property DateExpires() As String
        Get
            Return m_DateExpires
        End Get
        Set(ByVal Value As String)
            m_DateExpires = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property StandardCategoryID() As Integer
        Get
            Return m_StandardCategoryID
        End Get
        Set(ByVal Value As Integer)
            m_StandardCategoryID = Value
        End Set
    End Property

    Public Property CategoryID() As Integer
        Get
            Return m_CategoryID
        End Get
        Set(ByVal Value As Integer)
            m_CategoryID = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' The target key comes in as a parameter and is also stored in m_CategoryID. Every column is
    ''' rewritten from the current fields, so fields never set write '' or 0.
    ''' </summary>
    Public Function UpdateCode(ByVal CategoryID As Integer) As String
        Try
            m_CategoryID = CategoryID

            Dim SQL As String = "Update ListingCategory " _
            & "Set " _
            & "Category = " + m_Code + ", " _
            & "Descr = " + m_Descr + ", " _
            & "Keywords = " + m_Keywords + ", " _
            & "SICCOde = " + m_SICCode + ", " _
            & "NAICSCode = " + m_NAICSCode + ", " _
            & "OtherCode1 = " + m_OtherCode1 + ", " _
            & " OtherCode2 = " + m_OtherCode2 + ", " _
            & "RedirectToURL = " + m_URl + ", " _
            & "Expires = " + m_Expires.ToString + ", " _
            & "DateExpires = " + m_DateExpires + ", " _
            & "StandardCategoryID = " & m_StandardCategoryID _
            & " WHERE CategoryID = " + CategoryID.ToString

            Me.SqlCommand1.CommandText = SQL
            ' Closing first keeps Open from failing on a connection left open, and the Finally
            ' block closes it again whatever the outcome.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Category Saved"
        Catch ex As Exception
            ' Failures come back as the exception's message text, so only the string "Category
            ' Saved" marks success.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    Public Function InsertCode() As String
        Try
            ' '' means Code was never set or was set to an empty string. The early return still
            ' passes through Finally, whose Close on the unopened connection does nothing.
            If m_Code = "''" Then Return "Please have a valid code to insert"
            Dim SQL As String = " Insert Into ListingCategory" _
                       & "(Category, Descr, Keywords, SICCode," _
                       & " NAICSCode, OtherCode1, OtherCode2, RedirectToURL, Expires, DateExpires, StandardCategoryID)" _
                       & "Values(" + m_Code + ", " + m_Descr + ", " + m_Keywords + ", " + m_SICCode + ", " _
                       & m_NAICSCode + ", " + m_OtherCode1 + ", " + m_OtherCode2 + ", " _
                       & m_URl + ", " + m_Expires.ToString + ", " + m_DateExpires + ", " & m_StandardCategoryID & ")"
            Me.SqlCommand1.CommandText = SQL

            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            ' The same open connection is reused so that @@Identity reports the identity value
            ' just generated on it by the insert above.
            Me.SqlCommand1.CommandText = "Select @@Identity"
            ' CInt converts the returned identity, and it is stored in m_CategoryID, so CategoryID
            ' holds the new key after a successful insert.
            Dim i As Integer = CInt(Me.SqlCommand1.ExecuteScalar)
            m_CategoryID = i
            Return "Category Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the category and its ListingSubCategory rows in one batch, and returns a message
    ''' string instead of throwing.
    ''' </summary>
    Public Function DeleteCode(ByVal CategoryID As Integer) As String
        Try
            Dim SQL As String = " Delete From ListingCategory" _
                   & " Where CategoryID = " + CategoryID.ToString
            Dim SQL2 As String = " Delete From ListingSubCategory" _
                   & " Where CategoryID = " + CategoryID.ToString
            ' The leading space in SQL2 separates the two statements. For CategoryID 7 the batch
            ' is " Delete From ListingCategory Where CategoryID = 7 Delete From ListingSubCategory
            ' Where CategoryID = 7", run by one ExecuteNonQuery with no transaction around it.
            Me.SqlCommand1.CommandText = SQL + SQL2

            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Category Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function
End Class
