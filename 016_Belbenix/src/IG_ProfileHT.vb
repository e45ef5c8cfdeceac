Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_ProfileHT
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
#Region "Methods"

    Public Function UpdateProfileHTresultCode(ByVal ProfileHTID As Integer, ByVal ResultCode As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String

        Try
            Dim itemValue As String = "'" & Replace(ResultCode, "'", "''") & "'"
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.CommandText = "Update ProfileHT Set ResultCode = " & itemValue & " Where ProfileHTID = " & ProfileHTID.ToString
            SqlCommand1.ExecuteNonQuery()
            Return "Profile Holding Tank Result Code Updated"

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region
#Region "Properties"


#End Region
End Class
