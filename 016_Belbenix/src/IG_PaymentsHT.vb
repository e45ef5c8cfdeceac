''' <summary>
''' Removes one PaymentsHT row as part of a transaction the caller has started.
''' </summary>
Public Class IG_PaymentsHT
    Inherits System.ComponentModel.Component

    Private mint_ID As Integer = 0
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
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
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

    ' - - - PROPERTIES
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    ' - - - - Functions
    Public Function DeletePaymentsHT(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal transactionObject As System.Data.SqlClient.SqlTransaction) As String
        Try
            ' An ID of 0 or below is rejected before any SQL runs.
            If mint_ID < 1 Then Throw New Exception("Please have a valid ID to delete a Holding Tank Payment Record")
            Dim strSql As String = " Delete From PaymentsHT Where ID = " & mint_ID.ToString
            ' The command keeps the caller's connection and transaction after this call. This
            ' method never opens, commits or closes them, so the caller owns all three.
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = transactionObject
            SqlCommand1.CommandText = strSql
            SqlCommand1.ExecuteNonQuery()
            Return "PaymentHT Deleted"
        Catch ex As Exception
            ' Unlike the other save and delete methods, failures here are thrown, so the caller
            ' can roll the transaction back.
            Throw ex
        End Try
    End Function
End Class
