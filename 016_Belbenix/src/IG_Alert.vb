' Builds and runs statements against the Alerts and AlertAffCodes tables from quoted-literal
' fields, in the same way as the other IG_ classes. The methods report their outcome as a returned
' string rather than by throwing: a validation message, a success text, or the exception's
' message. Callers must check that text to tell success from failure. Each method opens
' SqlConnection1 and closes it again. The connection string comes from WC_ApplicationManager
' inside InitializeComponent.
Imports BelreNo
Imports System.Threading

Public Class IG_Alert
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Field initializers run right after MyBase.New and before InitializeComponent sets the
    ''' thread's culture to en-US.
    ''' </summary>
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
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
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
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

#Region " Private Variables and Constants and Enums"

    Private mstr_Descr As String = "''"
    Private mint_IsOpen As Integer = 0
    Private mint_AlertID As Integer = 0
    ''' <summary>
    ''' Both dates are captured and formatted when the instance is created, using whatever culture
    ''' the thread had at that moment. That culture is en-US only if it was set earlier on this
    ''' thread.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_AffCode As String = "''"

#End Region

#Region " Properites"

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AlertID() As Integer
        Get
            Return mint_AlertID
        End Get
        Set(ByVal Value As Integer)
            mint_AlertID = Value
        End Set
    End Property

    Public Property IsOpen() As Integer
        Get
            Return mint_IsOpen
        End Get
        Set(ByVal Value As Integer)
            mint_IsOpen = Value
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

    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal Value As String)
            mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
#End Region

#Region " Public Methods"
    Public Function InsertAlert() As String
        ' An empty Descr is stored as "''" and is rejected here. A whitespace-only Descr becomes
        ' "'  '" and passes.
        If Trim(mstr_Descr) = "''" Then
            Return "Description may not be blank"
        End If

        Dim str As String = "Insert Into Alerts(Descr, IsOpen, DateCreated, DateChanged)" & _
                            "Values(" & mstr_Descr & ", " & mint_IsOpen & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ")"
        SqlCommand1.CommandText = str
        Try
            ' Closing first avoids the exception that Open raises on a connection that is already
            ' open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Alert Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteAlert() As String
        ' An AlertID of 0 is treated as not set.
        If mint_AlertID = 0 Then
            Return "AlertID Property Must Be set"
        End If

        Dim str As String = " Delete From Alerts Where AlertID = " & mint_AlertID.ToString
        Dim str2 As String = " Delete From AlertAffCodes Where AlertID = " & mint_AlertID.ToString
        ' The two deletes run as one batch; the leading space in the second statement separates
        ' them. The batch removes the alert and then its affiliation rows.
        SqlCommand1.CommandText = str & str2
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Alert Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    Public Function AddAffiliationToAlert() As String
        Try
            ' A setter call with an empty string stores "''", which is caught by the second test.
            If Trim(mstr_AffCode) = "" OrElse Trim(mstr_AffCode) = "''" Then
                Return "Please set the AffCode Property"
            End If
            ' Deleting the pair before inserting it means repeated calls leave a single
            ' AlertAffCodes row. AlertID is not validated here, so 0 is used as it stands.
            Dim str As String = "Delete From AlertAffCodes Where AlertID = " & mint_AlertID.ToString & " And AffCode = " & mstr_AffCode
            Dim str1 As String = " Insert Into AlertAffCodes(AlertID, AffCode)Values(" & mint_AlertID.ToString & ", " & mstr_AffCode & ")"
            SqlCommand1.CommandText = str & str1
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Affiliation Code Added"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function RemoveAffiliationFromAlert() As String
        Try
            If Trim(mstr_AffCode) = "" OrElse Trim(mstr_AffCode) = "''" Then
                Return "Please set the AffCode Property"
            End If
            ' Removes only the row matching both AlertID and AffCode.
            Dim str As String = "Delete From AlertAffCodes Where AlertID = " & mint_AlertID.ToString & " And AffCode = " & mstr_AffCode
            SqlCommand1.CommandText = str
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Affiliation Code Removed"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
#End Region

End Class
