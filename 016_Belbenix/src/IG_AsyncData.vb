' Runs a caller-set SELECT through a designer-built SqlDataAdapter into one typed
' dsProfileSelector and passes that dataset to ThreadComplete listeners. Set SQLSelectCommand
' first, then call GetData. The adapter, its command and the connection are wired in
' InitializeComponent, which takes the connection string from the application instance and also
' sets the thread culture to en-US. Every call fills the same dataset, so rows from earlier calls
' stay in it. ThreadComplete is raised inside GetData, on the thread that called it.
Imports System.Data.SqlClient
Imports System.Threading
Imports BelreNo

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class IG_AsyncData
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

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
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daDataAdapter As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsProfileSelector1 As Belbenix.dsProfileSelector

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader

        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daDataAdapter = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.DsProfileSelector1 = New Belbenix.dsProfileSelector
        CType(Me.DsProfileSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daDataAdapter
        '
        Me.daDataAdapter.DeleteCommand = Me.SqlDeleteCommand1
        Me.daDataAdapter.InsertCommand = Me.SqlInsertCommand1
        Me.daDataAdapter.SelectCommand = Me.SqlSelectCommand1
        Me.daDataAdapter.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'DsProfileSelector1
        '
        Me.DsProfileSelector1.DataSetName = "dsProfileSelector"
        Me.DsProfileSelector1.EnforceConstraints = False
        Me.DsProfileSelector1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'IG_AsyncData
        '
        CType(Me.DsProfileSelector1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Dim mstr_SqlSelectCommand As String
    ''' <summary>
    ''' Handlers receive the shared DsProfileSelector1 instance itself, the same object later calls
    ''' keep filling.
    ''' </summary>
    Public Delegate Sub ThreadCompleteEventHandler(ByVal DS As dsProfileSelector)
    Public Event ThreadComplete As ThreadCompleteEventHandler

    Public Property SQLSelectCommand() As String
        Get
            Return mstr_SqlSelectCommand
        End Get
        Set(ByVal Value As String)
            mstr_SqlSelectCommand = Value
        End Set
    End Property

    Public Sub GetData()
        Try
            ' The text is copied into the adapter's command on each call, so a changed
            ' SQLSelectCommand takes effect on the next GetData.
            daDataAdapter.SelectCommand.CommandText = mstr_SqlSelectCommand
            daDataAdapter.Fill(DsProfileSelector1)

            ' A modal message box shows the first table's row count and the SQL text before
            ' listeners are notified, so GetData does not go on until it is dismissed.
            MessageBox.Show("Rows " & DsProfileSelector1.Tables(0).Rows.Count.ToString & "   " & mstr_SqlSelectCommand)
            RaiseEvent ThreadComplete(DsProfileSelector1)
        Catch Ex As Exception
            Throw Ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Sub CloseConnection()
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

End Class
