' Maintains rows of the AddressType table through a Component that owns one SqlConnection and one
' SqlCommand, which every method reuses. Callers set Code, Descr and the flag properties, and set
' CodeOLD to the code of the row being replaced. InsertCode, UpdateCode and DeleteCode then build
' SQL text from these quoted fields and report the outcome as a message string instead of
' throwing. When a saved row is marked as the billing or mailing default, that flag is first
' cleared on all rows so that only the saved row holds it. GetAddressTypeID looks up a numeric ID
' with a parameterized query.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration

Public Class IG_AddressType
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adds this component to the given container, so disposing the container also disposes this
    ''' object.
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

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by every method below, each of which opens and closes it around its own command. The
    ''' connection string is read from the application instance in InitializeComponent.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appSettings As AppSettingsReader
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        appSettings = New AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

    ' ************************************************************************************************
    ' AddressType                                         
    ' ************************************************************************************************

    Dim m_Code As String = "''"
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' The quoted form is what the Default guards compare against: a Code of default is
            ' stored as 'default', which UCase turns into 'DEFAULT'.
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Dim m_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Code of the existing row being replaced. It is the WHERE value for all three save and delete
    ''' methods and the guard value in UpdateCode and DeleteCode.
    ''' </summary>
    Dim m_CodeOLD As String = "''"
    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' A value of 1 makes InsertCode and UpdateCode clear this flag on every row before saving. Any
    ''' other value is written as it is.
    ''' </summary>
    Dim m_BillingDefault As Integer = 0
    Public Property BillingDefault() As Integer
        Get
            Return m_BillingDefault
        End Get
        Set(ByVal Value As Integer)
            m_BillingDefault = Value
        End Set
    End Property
    Dim m_MailingDefault As Integer = 0
    Public Property MailingDefault() As Integer
        Get
            Return m_MailingDefault
        End Get
        Set(ByVal Value As Integer)
            m_MailingDefault = Value
        End Set
    End Property
    Dim m_Public As Integer = 0
    ''' <summary>
    ''' Bracketed both here and in the SQL text because Public is a reserved word in VB and in
    ''' T-SQL.
    ''' </summary>
    Public Property [Public]() As Integer
        Get
            Return m_Public
        End Get
        Set(ByVal Value As Integer)
            m_Public = Value
        End Set
    End Property

    Function InsertCode() As String
        Dim DeleteString As String
        Dim InsertString As String
        Try
            ' The guard checks the new code, quotes included, so the literal 'DEFAULT' matches any
            ' letter case of Default.
            If UCase(m_Code) = "'DEFAULT'" Then
                Return "You cannot insert or change the 'Default' code"
            End If
            ' Clearing the flag on all rows and then writing 1 on the saved row leaves a single
            ' billing default when the save succeeds. These clearing statements run as separate
            ' commands before the main one.
            If m_BillingDefault = 1 Then
                SqlCommand1.CommandText = "Update AddressType set BillingDefault = 0"
                SqlConnection1.Open()
                SqlCommand1.ExecuteNonQuery()
                SqlConnection1.Close()
            End If
            If m_MailingDefault = 1 Then
                SqlCommand1.CommandText = "Update AddressType set MailingDefault = 0"
                SqlConnection1.Open()
                SqlCommand1.ExecuteNonQuery()
                SqlConnection1.Close()
            End If

            ' Insert works as a replace: the row matching CodeOLD is deleted and the new row
            ' inserted.
            DeleteString = " Delete From AddressType Where AddressType = " & m_CodeOLD.ToString
            InsertString = " Insert Into AddressType(AddressType, Descr, BillingDefault, MailingDefault, [Public])" & _
                           "Values(" & _
                              m_Code & ", " & _
                              m_Descr & ", " & _
                              m_BillingDefault.ToString & ", " & _
                              m_MailingDefault.ToString & "," & _
                              m_Public.ToString & ")"

            ' Both statements are sent as one command text. The state check is there because
            ' SqlConnection.Open throws on a connection that is already open.
            SqlCommand1.CommandText = DeleteString & InsertString
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Address Type Saved"
        Catch ex As Exception
            ' Errors come back as the exception message rather than being thrown, so callers must
            ' inspect the returned text to tell success from failure. The Finally block closes the
            ' connection on every path, including the early Return.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Function UpdateCode() As String
        Dim UpdateString As String
        Try
            ' Here the guard tests CodeOLD, the code of the row being changed.
            If UCase(m_CodeOLD) = "'DEFAULT'" Then
                Return "You cannot insert or change the 'Default' code"
            End If

            If m_BillingDefault = 1 Then
                SqlCommand1.CommandText = "Update AddressType set BillingDefault = 0"
                SqlConnection1.Open()
                SqlCommand1.ExecuteNonQuery()
                SqlConnection1.Close()
            End If
            If m_MailingDefault = 1 Then
                SqlCommand1.CommandText = "Update AddressType set MailingDefault = 0"
                SqlConnection1.Open()
                SqlCommand1.ExecuteNonQuery()
                SqlConnection1.Close()
            End If

            ' Renames and rewrites the row whose code equals CodeOLD. ExecuteNonQuery's row count
            ' is ignored, so the saved message is returned even when no row matched.
            UpdateString = " Update AddressType Set AddressType = " & m_Code & ", " & _
                                                    "Descr=" & m_Descr & ", " & _
                                                    "BillingDefault = " & m_BillingDefault.ToString & ", " & _
                                                    "MailingDefault = " & m_MailingDefault.ToString & ", " & _
                                                    "[Public] = " & m_Public.ToString & _
                           " Where AddressType = " & m_CodeOLD
            SqlCommand1.CommandText = UpdateString
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Address Type Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Function DeleteCode() As String
        Dim Executestring As String
        Try
            If UCase(m_CodeOLD) = "'DEFAULT'" Then
                Return "You cannot delete the 'Default' code"
            End If
            ' Deletes by CodeOLD, not by Code, so callers must set CodeOLD to the row they want
            ' removed.
            Executestring = " Delete From AddressType Where AddressType = " & m_CodeOLD
            SqlCommand1.CommandText = Executestring
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "AddressType Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Function GetAddressTypeID(ByVal AddressType As String) As Integer
        Try
            ' Unlike the other methods, this one binds a parameter, so pass the plain code, not
            ' the quoted text read back from Code or CodeOLD.
            SqlCommand1.CommandText = "Select AddressTypeID From AddressType Where AddressType = @AddressType"
            ' SqlCommand1 is shared, so a parameter left over from an earlier call would otherwise
            ' remain on the command beside the new one.
            SqlCommand1.Parameters.Clear()
            ' An argument of Nothing is sent as an empty string rather than as a null.
            SqlCommand1.Parameters.AddWithValue("@AddressType", If(AddressType, ""))
            Dim Reader As SqlClient.SqlDataReader
            Dim Result As Integer = 0
            SqlConnection1.Open()
            Reader = SqlCommand1.ExecuteReader()
            ' If several rows match, the last one read wins, and with no match the result stays 0.
            ' GetInt32 requires the column to be a SQL int.
            While Reader.Read
                Result = Reader.GetInt32(0)
            End While
            Reader.Close()
            SqlConnection1.Close()
            Return Result
        Catch ex As Exception
            ' Unlike the save methods, failures here reach the caller, and the Finally block
            ' closes the connection if the exception left it open.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
End Class
