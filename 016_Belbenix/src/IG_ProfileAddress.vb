' Stores one address for a profile in the ProfileAddress table and deletes addresses by row ID.
' The caller sets ProfileID, AddressTypeID and the text properties, then calls
' InsertProfilePhoneAddress, which joins the stored values directly into an insert statement. Each
' text setter therefore keeps its value as a finished SQL string literal. Both data methods share
' one command and connection built in InitializeComponent, open that connection themselves and
' close it in Finally. They report the outcome as a returned message string instead of throwing.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.Configuration

''' <summary>
''' Inherits Component so it can sit on a designer surface; the constructor that takes a container
''' adds the instance to it, so the container disposes it along with its other components.
''' </summary>
Public Class IG_ProfileAddress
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

    ''' <summary>
    ''' InitializeComponent builds this command and binds it to SqlConnection1. It also sets the
    ''' current thread's culture to en-US each time an instance is created.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The connection string is read from the application manager's shared instance when the
    ''' component is built, not when a query runs.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim appSettings As AppSettingsReader = New AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

#Region " Property Procedures "

    ''' <summary>
    ''' Written into the insert as a bare number; it stays 0 unless set.
    ''' </summary>
    Dim mint_AddressTypeID As Integer = 0

    Private m_ProfileID As Integer
    Public Property ProfileID() As Integer
        Get
            Return m_ProfileID
        End Get
        Set(ByVal Value As Integer)
            m_ProfileID = Value
        End Set
    End Property

    Public Property AddressTypeID() As Integer
        Get
            Return mint_AddressTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AddressTypeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Every text field is held already quoted: the setter wraps the value in single quotes and
    ''' doubles any embedded quote, so O'Hara is stored as 'O''Hara'. The two-quote default makes an
    ''' unset field go into the insert as an empty literal.
    ''' </summary>
    Private m_AddressType As String = "''"
    Public Property AddressType() As String
        Get
            ' Returns the quoted form, not the value given to the setter. Feeding it back into the
            ' setter quotes it again, so 'A' becomes '''A'''.
            Return m_AddressType
        End Get
        Set(ByVal Value As String)
            m_AddressType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_Address1 As String = "''"
    Public Property Address1() As String
        Get
            Return m_Address1
        End Get
        Set(ByVal Value As String)
            m_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_Address2 As String = "''"
    Public Property Address2() As String
        Get
            Return m_Address2
        End Get
        Set(ByVal Value As String)
            m_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_City As String = "''"
    Public Property City() As String
        Get
            Return m_City
        End Get
        Set(ByVal Value As String)
            m_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_State As String = "''"
    Public Property State() As String
        Get
            Return m_State
        End Get
        Set(ByVal Value As String)
            m_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_Zip As String = "''"
    Public Property Zip() As String
        Get
            Return m_Zip
        End Get
        Set(ByVal Value As String)
            m_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_ZipExt As String = "''"
    Public Property ZipExt() As String
        Get
            Return m_ZipExt
        End Get
        Set(ByVal Value As String)
            m_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_County As String = "''"
    Public Property County() As String
        Get
            Return m_County
        End Get
        Set(ByVal Value As String)
            m_County = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_Country As String = "''"
    Public Property Country() As String
        Get
            Return m_Country
        End Get
        Set(ByVal Value As String)
            m_Country = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other text fields this has no quoted default, so the insert relies on the caller
    ''' setting both dates first.
    ''' </summary>
    Private m_DateCreated As String
    Public Property DateCreated() As String
        Get
            Return m_DateCreated
        End Get
        Set(ByVal Value As String)
            m_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_DateChanged As String
    Public Property DateChanged() As String
        Get
            Return m_DateChanged
        End Get
        Set(ByVal Value As String)
            m_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

    Public Function InsertProfilePhoneAddress() As String
        Dim strSQL As String

        Try

            ' Values follow the column list in order. The integers go in bare and the text fields
            ' already carry their quotes, so no quoting is added here.
            strSQL = "Insert Into ProfileAddress(ProfileID, AddressTypeID, AddressType, Address1, Address2, City, State, Zip, ZipExt, County, Country, DateCreated, DateChanged)" & _
                    "Values(" & m_ProfileID.ToString & ", " & mint_AddressTypeID.ToString & ", " & m_AddressType.ToString & ", " & m_Address1 & ", " & m_Address2 & ", " & m_City & ", " & m_State & ", " & _
                    m_Zip & ", " & m_ZipExt & ", " & m_County & ", " & m_Country & ", " & m_DateCreated & ", " & m_DateChanged & ")"

            SqlCommand1.CommandText = strSQL

            ' SqlConnection.Open throws on a connection that is already open, so any connection
            ' this instance left open is closed first.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Address Saved"

        Catch ex As Exception
            ' Any failure, such as a failed open or a rejected row, comes back as the exception
            ' text. Callers must compare the result with "Address Saved" to tell success from
            ' failure.
            Return ex.Message

        Finally
            SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads the row's AddressType first and refuses to delete when it is DEFAULT, ignoring case
    ''' and surrounding spaces; otherwise deletes the row by ID. Like the insert, it reports the
    ''' result as a message.
    ''' </summary>
    Public Function DeleteProfilePhoneAddress(ByVal ID As Integer) As String
        Dim strSQL As String
        Dim strAddressType As String = ""

        Try
            Dim myReader As SqlDataReader

            SqlCommand1.CommandText = "Select AddressType from ProfileAddress Where ID = " & ID.ToString
            SqlConnection1.Open()
            myReader = SqlCommand1.ExecuteReader
            ' If several rows matched, the last one read would decide. If no row has this ID the
            ' loop never runs, the type stays empty, and the delete below affects no row yet still
            ' returns "Address Deleted".
            While myReader.Read()
                strAddressType = myReader.GetString(0).Trim
            End While
            ' The reader and connection are closed before the delete so the same command can run
            ' again on a freshly opened connection.
            myReader.Close()
            SqlConnection1.Close()

            If strAddressType.ToUpper = "DEFAULT" Then
                Return "You cannot delete the 'Default' address.  Any changes to this must be made on the Profile General Tab"
            End If

            strSQL = "Delete From ProfileAddress Where ID = " & ID.ToString
            SqlCommand1.CommandText = strSQL
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Address Deleted"

        Catch ex As Exception
            Return ex.Message

        Finally
            ' Also runs on the early DEFAULT return and after an exception, so the connection is
            ' closed on every path.
            SqlConnection1.Close()
        End Try
    End Function
End Class
