' Edits rows of ListingSubCategory through its own SqlCommand and SqlConnection; the connection
' string is read from the application manager when the component is initialized. String properties
' hold pre-quoted SQL literals that the insert and update statements embed directly. UpdateCode,
' InsertCode and DeleteCode each close the connection if it is open, open it, run their statement,
' and close it again in Finally. None of them throws on a database error; they return the
' exception message in place of the success text, so callers must inspect the returned string.
Option Explicit On 
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Globalization

Public Class IG_SubCategory
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Initialization sets the thread culture to en-US and binds SqlCommand1 to SqlConnection1.
    ''' Every method reuses that single command and connection, so concurrent calls on one instance
    ''' would share them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appsettings As New System.Configuration.AppSettingsReader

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


    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_Keywords As String = "''"
    Private mint_CategoryID As Integer = 0
    Private m_URl As String = "''"
    Private m_Expires As Integer = 0
    ''' <summary>
    ''' This default date literal is written by the insert and update when DateExpires is never set.
    ''' Like the other string fields, it is already quoted.
    ''' </summary>
    Private m_DateExpires As String = "'1/1/1900'"
    ''' <summary>
    ''' Stored as an Object holding an Integer: the getter unboxes it with CInt, and InsertCode
    ''' replaces it with the new identity value.
    ''' </summary>
    Private mint_SubCategoryID As Object = 0

    Public Property Code() As String
        Get
            Code = m_Code
        End Get
        Set(ByVal Value As String)
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Descr = m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Keywords() As String
        Get
            Keywords = m_Keywords
        End Get
        Set(ByVal Value As String)
            m_Keywords = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CategoryID() As Integer
        Get
            CategoryID = mint_CategoryID
        End Get
        Set(ByVal Value As Integer)
            mint_CategoryID = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            URL = m_URl
        End Get
        Set(ByVal Value As String)
            m_URl = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Expires() As Integer
        Get
            Expires = m_Expires
        End Get
        Set(ByVal Value As Integer)
            m_Expires = Value
        End Set
    End Property

    Public Property DateExpires() As String
        Get
            DateExpires = m_DateExpires
        End Get
        Set(ByVal Value As String)
            m_DateExpires = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property SubCategoryID() As Integer
        Get
            SubCategoryID = CInt(mint_SubCategoryID)
        End Get
        Set(ByVal Value As Integer)
            mint_SubCategoryID = Value
        End Set
    End Property

    ''' <summary>
    ''' The WHERE clause uses the argument. The argument is also copied into the field first, so
    ''' afterward SubCategoryID reports the targeted row whether or not the update succeeded.
    ''' </summary>
    Public Function UpdateCode(ByVal SubCategoryID As Integer) As String
        Dim Message As String
        Try
            mint_SubCategoryID = SubCategoryID
            Dim SQLString As String
            SQLString = "Update ListingSubCategory Set " & _
                   "SubCategory = " & m_Code & ", " & _
                   "Descr = " & m_Descr & ", " & _
                   "Keywords = " & m_Keywords & ", " & _
                    "CategoryID = " & mint_CategoryID.ToString & ", " & _
                    "RedirectToURL = " & m_URl & ", " & _
                    "Expires = " & m_Expires.ToString & ", " & _
                   "DateExpires = " & m_DateExpires & _
                    " WHERE SubCategoryID = " & SubCategoryID.ToString

            SqlCommand1.CommandText = SQLString
            ' Closing first lets Open succeed even if an earlier call left the connection open,
            ' because Open on an already open SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Message = "Sub-Category Saved"

        Catch ex As Exception
            ' Failures become the returned text instead of propagating to the caller.
            Message = ex.Message
        Finally
            SqlConnection1.Close()
        End Try
        Return Message
    End Function

    Public Function InsertCode() As String
        Dim Message As String
        Try

            ' Only the unset default is rejected. Example: a Code set to an empty string is stored
            ' as '' as well and is refused, while a single space becomes ' ' and passes.
            If m_Code = "''" Then
                Message = "Please have a valid code to insert"
                ' Returning here still runs Finally, which closes a connection that was never
                ' opened; Close on a closed SqlConnection does nothing.
                Return Message
            End If

            Dim SQLString As String
            SQLString = " Insert Into ListingSubCategory(SubCategory, Descr," & _
                     " Keywords, CategoryID, RedirectToUrl, Expires, DateExpires)" & _
                     "Values(" & m_Code & ", " & m_Descr & ", " & m_Keywords & _
                     ", " & mint_CategoryID.ToString & ", " & m_URl & _
                     ", " & m_Expires.ToString & ", " & m_DateExpires & ")"

            SqlCommand1.CommandText = SQLString

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            ' This reuses the command on the still-open connection. @@Identity is scoped to the
            ' connection's session, so it must run before Finally closes the connection.
            SqlCommand1.CommandText = "Select @@Identity"
            ' ExecuteScalar returns the identity as a numeric object, which CInt converts. If this
            ' step fails, the inserted row stays in place but the error message is returned.
            Dim idR As Integer = CInt(SqlCommand1.ExecuteScalar)

            mint_SubCategoryID = idR

            Message = "Sub-Category Saved"
        Catch ex As Exception
            Message = ex.Message
        Finally
            SqlConnection1.Close()
        End Try
        Return Message
    End Function

    ''' <summary>
    ''' Only the argument is used; the SubCategoryID field is left unchanged.
    ''' </summary>
    Public Function DeleteCode(ByVal SubCategoryID As Integer) As String
        Dim Message As String
        Try
            Dim SQLString As String
            SQLString = " Delete From ListingSubCategory" & _
                     " Where SubCategoryID = " & SubCategoryID.ToString

            SqlCommand1.CommandText = SQLString
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Message = "Sub-Category Deleted"
        Catch ex As Exception
            Message = ex.Message
        Finally
            SqlConnection1.Close()
        End Try
        Return Message
    End Function
End Class
