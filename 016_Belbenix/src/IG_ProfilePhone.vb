' Manages the phone numbers attached to a profile in ProfilePhone. Each string property keeps its
' value already quoted as a SQL literal, ready to be joined straight into the insert, update and
' delete statements. Insert adds a row. Update rewrites the row chosen by ProfilePhoneID, while
' delete removes rows matching profile, number, type and description. Update and delete refuse a
' phone type of Default. Every method reports its outcome as a message string and does not throw.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_ProfilePhone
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
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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

#End Region

#Region "Properties"

    ''' <summary>
    ''' Has no initializer, so it is 0 until set, and UpdateProfilePhone then targets ProfilePhoneID
    ''' 0.
    ''' </summary>
    Private m_ProfilePhoneID As Integer
    Private m_ProfileID As Integer = 0
    Private m_PhoneNumber As String = "''"
    Private m_PhoneType As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' Field initializers run before InitializeComponent sets the thread culture to en-US, so the
    ''' first instance on a thread formats with whatever culture the thread already had. Later
    ''' instances on the same thread get en-US month/day/year. Both dates are taken once, when the
    ''' object is created.
    ''' </summary>
    Private m_DateCreated As String = "'" & System.DateTime.Now.ToShortDateString & "'"
    Private m_DateChanged As String = "'" & System.DateTime.Now.ToShortDateString & "'"

    Public Property ProfilePhoneID() As Integer

        Get
            ProfilePhoneID = m_ProfilePhoneID

        End Get
        Set(ByVal value As Integer)
            m_ProfilePhoneID = value

        End Set
    End Property
    Public Property ProfileID() As Integer

        Get
            ProfileID = m_ProfileID

        End Get
        Set(ByVal value As Integer)
            m_ProfileID = value

        End Set
    End Property
    Public Property PhoneNumber() As String

        Get
            PhoneNumber = m_PhoneNumber

        End Get
        Set(ByVal value As String)
            ' Quotes the value and doubles inner quotes, so O'Brien becomes 'O''Brien'. The same
            ' rule applies to every string property below.
            m_PhoneNumber = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
    Public Property PhoneType() As String

        Get
            PhoneType = m_PhoneType

        End Get
        Set(ByVal value As String)
            m_PhoneType = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
    Public Property Descr() As String

        Get
            Descr = m_Descr

        End Get
        Set(ByVal value As String)
            m_Descr = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
    Public Property DateCreated() As String

        Get
            DateCreated = m_DateCreated

        End Get
        Set(ByVal value As String)
            m_DateCreated = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
    Public Property DateChanged() As String

        Get
            DateChanged = m_DateChanged

        End Get
        Set(ByVal value As String)
            m_DateChanged = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
#End Region

#Region "Methods"

    Public Function InsertProfilePhoneNumber() As String

        Try

            ' ProfilePhoneID is not part of the insert, and the two dates are sent as quoted text
            ' for the server to convert.
            Dim sqlstring As String = "Insert Into ProfilePhone(ProfileiD, Phone, PhoneType, Descr, DateCreated, DateChanged)Values(" & m_ProfileID.ToString & ", " & m_PhoneNumber & ", " & m_PhoneType & ", " & m_Descr & ", " & m_DateCreated & ", " & m_DateChanged & ")"
            SqlCommand1.CommandText = sqlstring
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Phone Number Saved"


        Catch ex As Exception
            Return ex.Message
        Finally
            ' Closing unconditionally is harmless, because SqlConnection.Close does nothing on a
            ' connection that is already closed.
            SqlConnection1.Close()
        End Try
    End Function

    Public Function UpdateProfilePhone() As String

        Try
            ' Compares the stored quoted form, case-sensitively under the default binary compare.
            ' A type set to Default matches, but default or quote-space-Default-quote does not.
            If Trim(m_PhoneType) = "'Default'" Then
                Return "You cannot update the 'Default' phone number from here.  Any changes to this must be made on the Profile General Tab"
            End If

            ' Only DateChanged is written, so the row keeps its original DateCreated.
            SqlCommand1.CommandText = "Update ProfilePhone Set ProfileID = " & m_ProfileID.ToString & " , Phone = " & m_PhoneNumber & " , PhoneType = " & m_PhoneType & " , Descr = " & m_Descr & ", DateChanged = " & m_DateChanged & " Where ProfilePhoneID = " & m_ProfilePhoneID.ToString
            ' Unlike the insert and delete, this opens without first closing a connection that is
            ' already open.
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "ProfilePhone Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    Public Function DeleteProfilePhoneNumber() As String
        ' This check sits outside the Try, so the refusal returns before any connection is
        ' touched.
        If Trim(m_PhoneType) = "'Default'" Then
            Return "You cannot delete the 'Default' phone number.  Any changes to this must be made on the Profile General Tab"
        End If

        Try
            ' Rows are matched on their values rather than ProfilePhoneID, so every row with the
            ' same profile, number, type and description is removed together. A row whose Descr is
            ' NULL does not match, because = with NULL is never true in SQL.
            Dim sqlstring As String = "Delete From ProfilePhone Where ProfileID = " & m_ProfileID.ToString & " AND Phone = " & m_PhoneNumber & " AND PhoneType = " & m_PhoneType & " AND Descr = " & m_Descr
            SqlCommand1.CommandText = sqlstring
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Phone Number Deleted"


        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

#End Region

End Class
