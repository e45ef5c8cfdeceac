' Extends BackgroundWorker so each run is listed in the shared background process list while it
' works. OnDoWork runs on the worker thread. It fixes the culture, registers a
' WC_BackgroundProcess record built from this worker's settings and managed thread ID, and then
' raises DoWork. OnRunWorkerCompleted removes that record by the saved thread ID.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports BelreNo
Imports WelviNo

''' <summary>Overrides the BackgroundWorker functionality to associate the threadid and the thread manager reference</summary>
Public Class WC_WPFBackgroundWorker
    Inherits BackgroundWorker

#Region " Private Variables "
    Private mint_ID As Integer = 0
    Private mstr_Description As String = ""
    Private mbol_DoNotCloseApplicationUntilComplete As Boolean = False
    ''' <summary>
    ''' Set in OnDoWork and read in OnRunWorkerCompleted to find the record to remove.
    ''' </summary>
    Private mint_ThreadID As Integer = 0
#End Region

#Region " Public Properties "
    'this is a 1 based pointer to the array element where the manager and started and the callback function exists
    Public Property ID()
        Get
            Return Me.mint_ID
        End Get
        Set(value)
            Me.mint_ID = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return Me.mstr_Description
        End Get
        Set(ByVal value As String)
            Me.mstr_Description = value
        End Set
    End Property
    Public Property DoNotCloseApplicationUntilComplete() As Boolean
        Get
            Return Me.mbol_DoNotCloseApplicationUntilComplete
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_DoNotCloseApplicationUntilComplete = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it is Object; OnRunWorkerCompleted converts it with CInt.
    ''' </summary>
    Public Property ThreadID()
        Get
            Return Me.mint_ThreadID
        End Get
        Set(value)
            Me.mint_ThreadID = value
        End Set
    End Property
#End Region

#Region " Public Methods "
    Protected Overrides Sub OnDoWork(ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Both cultures are set to en-US, so formatting and parsing in DoWork handlers ignore the
        ' user's regional settings.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")

        Dim obj_WC_BackgroundProcess As New WC_BackgroundProcess
        If mint_ID > 0 Then
            obj_WC_BackgroundProcess.ID = CType(Me.ID, Integer)
        End If
        obj_WC_BackgroundProcess.ThreadID = System.Threading.Thread.CurrentThread.ManagedThreadId
        mint_ThreadID = obj_WC_BackgroundProcess.ThreadID

        ' The default text uses the ID before BackgroundProcess_Add numbers it, so an unset ID
        ' gives "Background Process 0". A blank description keeps the default.
        Dim str_Description As String = "Background Process " & obj_WC_BackgroundProcess.ID.ToString
        If Me.mstr_Description.Trim <> "" Then
            str_Description = Me.mstr_Description
        End If
        obj_WC_BackgroundProcess.Description = str_Description
        obj_WC_BackgroundProcess.DoNotCloseApplicationUntilComplete = Me.mbol_DoNotCloseApplicationUntilComplete
        ' Registered before MyBase.OnDoWork, so the record exists while the DoWork handlers run.
        WC_WPFApplicationHelper.BackgroundProcess_Add(obj_WC_BackgroundProcess)

        MyBase.OnDoWork(e)
    End Sub
    Protected Overrides Sub OnRunWorkerCompleted(ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' The record is removed before RunWorkerCompleted handlers run.
        WC_WPFApplicationHelper.BackgroundProcess_Remove(CInt(ThreadID))
        MyBase.OnRunWorkerCompleted(e)
    End Sub

#End Region

End Class
