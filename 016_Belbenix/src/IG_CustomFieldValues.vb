' Holds a single value for a custom field and either inserts it into CUSTOMFIELDVALUES or deletes
' the matching value rows. The Value setter stores the text as a quoted SQL literal with embedded
' quotes doubled, so both statements splice it in directly. Each method opens the shared
' SqlConnection1 and closes it in Finally. Each returns a status text or the exception message
' instead of throwing.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports BelreNo
Public Class IG_CustomFieldValues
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim appreader As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

#End Region
#Region " Properties "

    Private mint_CustomFieldValueID As Integer = 0
    Private mint_CustomFieldID As Integer = 0
    ''' <summary>
    ''' Starts as '' (an empty SQL string), which InsertCustomField treats as blank.
    ''' </summary>
    Private mstr_Value As String = "''"

    Public Property Value() As String
        Get
            Return mstr_Value
        End Get
        Set(ByVal Value As String)
            mstr_Value = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CustomFieldID() As Integer
        Get
            Return mint_CustomFieldID
        End Get
        Set(ByVal Value As Integer)
            mint_CustomFieldID = Value
        End Set
    End Property
    Public Property CustomFieldValueID() As Integer
        Get
            Return mint_CustomFieldValueID
        End Get
        Set(ByVal Value As Integer)
            mint_CustomFieldValueID = Value
        End Set
    End Property


#End Region

    Public Function InsertCustomField() As String

        ' Compares the quoted form. The default or Value = "" gives '' and is rejected. Value = "
        ' " gives ' ' and passes, because Trim only strips the outer edges of the quoted text.
        If Trim(mstr_Value) = "''" Then
            Return "Field Value may not be blank"
        End If

        ' CustomFieldID is not checked here, so an instance whose ID was never set inserts with ID
        ' 0.
        Dim str_SQL As String = "INSERT INTO CUSTOMFIELDVALUES(CustomFieldID, FieldValue)" & _
                                                        "VALUES(" & mint_CustomFieldID.ToString & ", " & mstr_Value & ")"

        Me.SqlCommand1.CommandText = str_SQL

        Try

            ' Closes a connection left open, so that Open does not throw.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Custom Field Value Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Function

    Public Function DeleteCustomField() As String
        ' Rejects an unset ID (default 0) before any SQL runs.
        If mint_CustomFieldID = Nothing Or mint_CustomFieldID = 0 Then
            Return "Custom Field ID Property Must Be set"
        End If

        ' Deletes every row of that field whose FieldValue equals the stored literal, so
        ' duplicates of the same value are removed together. With ID 3 and Value "red", the filter
        ' is CustomFieldID = 3 AND FieldValue = 'red'.
        Dim str_SQL As String = " DELETE FROM CustomFieldValues WHERE CustomFieldID = " & mint_CustomFieldID.ToString & _
                                "  AND FieldValue = " & mstr_Value


        Me.SqlCommand1.CommandText = str_SQL

        Try

            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Custom Field Value Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function
End Class
