' Saves, deletes and marks as default rows of a DataView table. It uses one SQL command bound to
' one connection, both built in InitializeComponent with the connection string from
' WC_ApplicationManager.ApplicationInstance. Callers set the properties first. The string setters
' wrap each value in single quotes and double any embedded quotes, so the fields already hold SQL
' literals that the methods splice directly into command text. Each method opens the connection,
' runs one non-query and closes it again. It reports the outcome as a message string, including
' exception messages, instead of throwing.
Imports System.Configuration
Imports BelreNo
Imports System.Data
Imports System.Data.SqlClient

Public Class IG_DataView
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so the command and
        ' connection exist before the component registers with the container.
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
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'Set culture to English so date time format is as expected
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim AppReader As New AppSettingsReader
        '
        'SqlCommand1
        '
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    'member Variables'''''''''''''''''''''''''''''''''''''''''''

    Private mint_DataViewID As Integer = 0
    ''' <summary>
    ''' These defaults are two single quotes, an already-quoted SQL literal, so the field can be
    ''' spliced into the statement even when it was never set.
    ''' </summary>
    Private mstr_SQLText As String = "''"
    Private mstr_Descr As String = "''"
    Private mstr_Path As String = "''"
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    Private mstr_Username As String = ""
    Private mint_Usernum As Integer = 0
    Private mint_DefaultView As Integer = 0

    'Properties''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Property DataViewID() As Integer
        Get
            Return mint_DataViewID
        End Get
        Set(ByVal Value As Integer)
            mint_DataViewID = Value
        End Set
    End Property
    Public Property SQLText() As String
        Get
            Return mstr_SQLText
        End Get
        Set(ByVal Value As String)
            ' The value is stored as a ready SQL literal: setting O'Brien stores 'O''Brien'. The
            ' getter returns that quoted form, so reading the value and setting it again quotes it
            ' a second time.
            mstr_SQLText = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property Path() As String
        Get
            Return mstr_Path
        End Get
        Set(ByVal Value As String)
            mstr_Path = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property Username() As String
        Get
            Return mstr_Username
        End Get
        Set(ByVal Value As String)
            'escape special SQL characters
            mstr_Username = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property UserNum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(ByVal Value As Integer)
            mint_Usernum = Value
        End Set
    End Property
    Public Property DefaultView() As Integer
        Get
            Return mint_DefaultView
        End Get
        Set(ByVal Value As Integer)
            mint_DefaultView = Value
        End Set
    End Property


    'Functions'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Function InsertDataView() As String

        Try

            ' Version is fixed at 1, AllUsers at 0 and SearchParamDto at the literal '{}'.
            ' DataViewID and DefaultView are not written by this statement.
            SqlCommand1.CommandText = "Insert Into DataView(SQLText, Descr, Path, UserName, UserNum, DateCreated, DateChanged, Version, AllUsers, SearchParamDto)" +
                "Values(" + Me.mstr_SQLText + ", " +
                Me.mstr_Descr + ", " +
                Me.mstr_Path + ", " +
                Me.mstr_Username + ", " +
                CStr(Me.mint_Usernum) + ", " +
                Me.mstr_DateCreated + ", " +
                Me.mstr_DateChanged + ", " +
                "1, 0, " +
                "'{}'" +
                ")"

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Data View Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' A successful run has already closed the connection, so it is closed here only when
            ' an exception left it open.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

    Public Function DeleteDataView() As String

        Dim str_SQL As String

        Try
            ' An ID of 0 means unset; the method returns a message without touching the database.
            If Me.mint_DataViewID = 0 Then
                Return "You must provide a DataViewID"
            End If

            str_SQL = " Delete From DataView Where DataViewID = " + Me.mint_DataViewID.ToString()
            SqlCommand1.CommandText = str_SQL
            ' SqlConnection.Open throws on a connection that is already open, so any leftover open
            ' state is cleared first.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Data View Deleted"

        Catch ex As Exception
            Return ex.Message
        Finally
            ' This also runs after the early return; closing an already closed SqlConnection does
            ' nothing.
            SqlConnection1.Close()
        End Try

    End Function

    Public Function SetDataViewAsDefault() As String

        Dim str_SQL As String

        Try
            If Me.mint_DataViewID = 0 Then
                Return "You must provide a DataViewID"
            End If
            If Me.mint_Usernum = 0 Then
                Return "You must provide a UserNum"
            End If
            ' Two UPDATEs run in one batch: the first clears DefaultView on all of the user's
            ' views, the second sets it on one view. For example, with UserNum 7 and DataViewID
            ' 12, all of user 7's rows become 0 and then row 12 becomes 1. If view 12 does not
            ' belong to user 7, that user is left with no default.
            str_SQL = " Update DataView Set DefaultView = 0 " +
                " Where UserNum = " + Me.mint_Usernum.ToString() + " " +
                " Update DataView Set DefaultView = 1" +
            " Where UserNum = " + Me.mint_Usernum.ToString() + " AND DataViewID = " + Me.mint_DataViewID.ToString()

            SqlCommand1.CommandText = str_SQL
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Data View set as default"

        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function
End Class
