''' <summary>
''' Keeps one table of named background tasks, shared across the application, and mirrors whether
''' any are running onto the main window's progress bar. BackgroundProcessAdd registers a name and
''' returns its row ID. The caller later passes that ID to BackgroundProcessRemove, and both methods
''' refresh the status bar afterwards. IntializeClass creates the table on first use, and every
''' other member calls it first except GetBackgroundProcessesRunningNames.
''' </summary>
Public Class IG_BackgroundProcess
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Shared across all instances, and stays Nothing until IntializeClass first runs.
    ''' </summary>
    Public Shared dt_BackgroundProceses As DataTable

    Public Shared Sub IntializeClass()
        If dt_BackgroundProceses Is Nothing Then
            dt_BackgroundProceses = New DataTable("BackgroundProcesses")
            Dim ID As New DataColumn("ID")
            ' Turning on AutoIncrement coerces this untyped column to Int32. With seed 0 and step
            ' 1, the first process gets ID 0, the next gets 1, and so on.
            ID.AutoIncrement = True
            ID.AutoIncrementSeed = 0
            ID.AutoIncrementStep = 1
            Dim ProcessName As New DataColumn("ProcessName")

            dt_BackgroundProceses.Columns.Add(ID)
            dt_BackgroundProceses.Columns.Add(ProcessName)
        End If
    End Sub

    Public Shared Function BackgroundProcessAdd(ByVal FriendlyProcessName As String) As Integer
        Call IG_BackgroundProcess.IntializeClass()

        Dim dr As DataRow = dt_BackgroundProceses.NewRow
        dr.Item("ProcessName") = FriendlyProcessName
        dt_BackgroundProceses.Rows.Add(dr)

        Call UpdateSatusBar()
        ' Column 0 is ID, which auto-increment fills in when the row is added.
        Return CInt(dr(0))
    End Function

    Public Shared Sub BackgroundProcessRemove(ByVal ID As Integer)
        Call IG_BackgroundProcess.IntializeClass()

        For Each dr As DataRow In dt_BackgroundProceses.Rows
            If CInt(dr.Item("ID")) = ID Then
                ' Delete removes a row outright if it was added and never accepted, so the row
                ' count drops at once. Exit For stops the loop before the changed collection is
                ' enumerated again.
                dr.Delete()
                Exit For
            End If
        Next
        Call UpdateSatusBar()
    End Sub

    Public Shared Function BackgroundProcessIsRunning() As Boolean
        Call IG_BackgroundProcess.IntializeClass()

        Dim bol As Boolean = False
        If dt_BackgroundProceses.Rows.Count > 0 Then
            bol = True
        End If

        Return bol
    End Function

    ''' <summary>
    ''' The table must already exist. Each name is preceded by a line break, so two processes give a
    ''' leading CrLf and then each name on its own line.
    ''' </summary>
    Public Shared Function GetBackgroundProcessesRunningNames() As String
        Dim strRunningNames As String = ""
        For Each dr As DataRow In dt_BackgroundProceses.Rows
            strRunningNames &= vbCrLf & dr.Item("ProcessName").ToString
        Next
        Return strRunningNames
    End Function

    Public Shared Sub UpdateSatusBar()
        IntializeClass()
        Dim str As String = ""

        For Each dr As DataRow In dt_BackgroundProceses.Rows
            If str = "" Then
                str = dr.Item(1).ToString
            Else
                str &= ";" & dr.Item("ProcessName").ToString
            End If
            If Not str.Contains("                  Background Processes Running: ") Then str = "                  Background Processes Running: " & str
        Next

        ' This is a late-bound call through Object, so the progress bar methods are looked up on
        ' the main window at run time.
        Dim objMain As Object = System.Windows.Application.Current.MainWindow
        objMain.ShowStatusProgressBar()
        If str <> "" Then
            objMain.ShowStatusProgressBar()
        Else
            objMain.StopStatusProgressBar()
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
