' Stores one custom field value for each profile and custom field pair in PROFILECUSTOMFIELDS. The
' ID properties pick the pair, and Value keeps its text already quoted as a SQL literal.
' InsertProfileCustomField replaces any existing row by sending a delete and an insert in one
' command. It uses either the caller's connection and transaction or the component's own
' connection. Both methods report the outcome as a message string and do not throw, so callers
' must check the text they get back.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_ProfileCustomFields
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent has run before the component
    ''' is added to the container.
    ''' </summary>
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

    ''' <summary>
    ''' Both methods share this command, bound to SqlConnection1 in InitializeComponent, and each
    ''' call overwrites its CommandText.
    ''' </summary>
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

    Private mint_ProfileID As Integer = 0
    Private mint_CustomFieldID As Integer = 0
    ''' <summary>
    ''' Holds the quoted empty literal, so a value that was never set looks the same as one set to
    ''' "" to the blank check in InsertProfileCustomField.
    ''' </summary>
    Private mstr_Value As String = "''"

    Public Property Value() As String

        Get
            Value = mstr_Value

        End Get
        Set(ByVal value As String)
            ' Wraps the value in quotes and doubles embedded quotes, so O'Neil is stored as
            ' 'O''Neil'. The getter returns that quoted form, so reading Value and assigning it
            ' back adds another layer of quotes.
            mstr_Value = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property
    Public Property CustomFieldID() As Integer

        Get
            CustomFieldID = mint_CustomFieldID

        End Get
        Set(ByVal value As Integer)
            mint_CustomFieldID = value

        End Set
    End Property
    Public Property ProfileID() As Integer

        Get
            ProfileID = mint_ProfileID

        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value

        End Set
    End Property
#End Region
#Region "Methods"

    Public Function InsertProfileCustomField(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String

        ' Only an unset or empty value matches here. Three spaces become quotes around three
        ' spaces, which does not equal the empty literal, so that value passes.
        If Trim(mstr_Value) = "''" Then
            Dim data_object As New IG_Data("")
            ' A blank value is accepted only when a row for this pair already exists. This count
            ' runs through its own data object, outside any transaction the caller passed.
            Dim reccount As Integer = CInt(data_object.ExecuteScalarCommand("Select Count(*) From PROFILECUSTOMFIELDS Where ProfileID = " & mint_ProfileID.ToString & " AND CustomFieldID = " & CStr(mint_CustomFieldID), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            data_object.Dispose()

            If reccount = 0 Then
                Return "Field Value may not be blank"
            End If
        End If

        Dim delsql As String = "Delete From PROFILECUSTOMFIELDS Where ProfileID = " & mint_ProfileID.ToString & " AND CustomFieldID = " & CStr(mint_CustomFieldID)
        Dim inssql As String = "INSERT INTO PROFILECUSTOMFIELDS(CustomFieldID, ProfileID, FieldValue)VALUES(" & mint_CustomFieldID.ToString & ", " & mint_ProfileID.ToString & ", " & mstr_Value & ")"
        ' The delete and insert go in one command text, so a single ExecuteNonQuery replaces the
        ' pair's row instead of adding a second one.
        SqlCommand1.CommandText = delsql + inssql
        Try
            ' With a caller's connection, the command is rebound to it and enlisted in the given
            ' transaction. Opening and closing that connection stays the caller's job.
            If TransactionConnection IsNot Nothing Then
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            Else
                ' The component's own connection is closed first if it is already open, so Open
                ' never runs on an open connection.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlConnection1.Open()
            End If
            SqlCommand1.ExecuteNonQuery()
            Return "Profile Custom Field Value Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            ' Only the component's own connection is closed here. A connection the caller supplied
            ' is left open for its transaction.
            If TransactionConnection Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try
    End Function

    Public Function DeleteProfileCustomField() As String

        ' Only CustomFieldID is checked, so a ProfileID of 0 still reaches the delete.
        If mint_CustomFieldID = 0 Then
            Return "Custom Field Value ID Property Must Be set"
        End If

        Dim sqlstring As String = " DELETE FROM ProfileCustomFields WHERE CustomFieldID = " & mint_CustomFieldID.ToString & " AND ProfileID = " & mint_ProfileID.ToString

        SqlCommand1.CommandText = sqlstring

        Try

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Profile Custom Field Value Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Function
#End Region
End Class
