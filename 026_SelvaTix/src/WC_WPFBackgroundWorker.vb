' Extends BackgroundWorker so that each run is registered with WC_WPFApplicationHelper as a
' background process while it works and is removed when it completes. OnDoWork builds the process
' record on the worker thread before the DoWork handlers run. The thread ID captured there is the
' key OnRunWorkerCompleted later uses for removal.
Imports WelviNo

Public Class WC_WPFBackgroundWorker
    Inherits System.ComponentModel.BackgroundWorker

    Private mint_ID As Integer = 0
    Private mstr_Description As String = ""
    Private mbol_DoNotCloseApplicationUntilComplete As Boolean = False
    Private mint_ThreadID As Integer = 0

    ''' <summary>
    ''' Exposed as Object but stored as Integer; the setter converts with CInt, so a value that
    ''' cannot be converted throws.
    ''' </summary>
    Public Shadows Property ID As Object
        Get
            Return mint_ID
        End Get
        Set(value As Object)
            mint_ID = CInt(value)
        End Set
    End Property

    Public Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
        End Set
    End Property

    Public Property DoNotCloseApplicationUntilComplete As Boolean
        Get
            Return mbol_DoNotCloseApplicationUntilComplete
        End Get
        Set(value As Boolean)
            mbol_DoNotCloseApplicationUntilComplete = value
        End Set
    End Property

    Public Property ThreadID As Object
        Get
            Return mint_ThreadID
        End Get
        Set(value As Object)
            mint_ThreadID = CInt(value)
        End Set
    End Property

    Protected Overrides Sub OnDoWork(e As System.ComponentModel.DoWorkEventArgs)
        ' Culture is forced to en-US on the worker thread, so formatting and parsing inside the
        ' DoWork handlers do not depend on the machine's settings.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")

        Dim bgp As New WC_BackgroundProcess
        ' ID is copied only when positive; otherwise the record keeps its own default ID.
        If mint_ID > 0 Then bgp.ID = CInt(Me.ID)

        bgp.ThreadID = System.Threading.Thread.CurrentThread.ManagedThreadId
        mint_ThreadID = bgp.ThreadID

        ' Description falls back to the ID, e.g. ID 7 with a blank Description gives "Background
        ' Process 7".
        Dim strBGPDescription As String = "Background Process " & bgp.ID.ToString

        If Me.mstr_Description.Trim <> "" Then
            strBGPDescription = Me.mstr_Description
        End If

        bgp.Description = strBGPDescription

        bgp.DoNotCloseApplicationUntilComplete = mbol_DoNotCloseApplicationUntilComplete

        'lets add this to the WC_WPFApplicationHelper background processes
        WC_WPFApplicationHelper.BackgroundProcess_Add(bgp)

        MyBase.OnDoWork(e)
    End Sub

    Protected Overrides Sub OnRunWorkerCompleted(e As System.ComponentModel.RunWorkerCompletedEventArgs)

        'lets remove it from the collection
        WC_WPFApplicationHelper.BackgroundProcess_Remove(CInt(Me.ThreadID))

        MyBase.OnRunWorkerCompleted(e)

    End Sub


End Class
