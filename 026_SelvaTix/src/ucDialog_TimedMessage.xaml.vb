' Shows a message that closes its dialog after a countdown. On load the message text is put in
' txtMessage and a once-a-second timer starts. Each tick takes 1000 ms off the remaining time.
' When that time drops below zero, the timer stops and the parent WC_DialogWindow gets
' DialogResult True.
Imports System.Timers
Imports System.Windows
Imports BeltaNo
Public Class ucDialog_TimedMessage
    Inherits WC_UserControl

#Region " Private Variables "

    Private mstr_Subject As String = ""
    Private mstr_Message As String = ""
    ''' <summary>
    ''' Remaining countdown in milliseconds. Because OnTimedEvent lowers it on each tick,
    ''' TimeInterval read after load gives the time left, not the value that was set.
    ''' </summary>
    Private mdbl_TimeInterval As Double = 0
#End Region

#Region " Public Properties "

    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(value As String)
            mstr_Subject = value
        End Set
    End Property

    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property

    Public Property TimeInterval As Double
        Get
            Return mdbl_TimeInterval
        End Get
        Set(value As Double)
            mdbl_TimeInterval = value
        End Set
    End Property

#End Region


    Private Sub WC_UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        txtMessage.Text = mstr_Message

        Dim aTimer As New System.Timers.Timer(mdbl_TimeInterval)
        ' Hook up the Elapsed event for the timer.  
        AddHandler aTimer.Elapsed, AddressOf OnTimedEvent
        ' This replaces the interval passed to the constructor, so ticks always come once a
        ' second. TimeInterval only decides how many ticks pass before the dialog closes.
        aTimer.Interval = 1000
        aTimer.Enabled = True
    End Sub

    Private Sub OnTimedEvent(source As Object, e As ElapsedEventArgs)
        ' Example: a value of 3000 becomes 2000, 1000, then 0, which is not below zero, and then
        ' -1000. So the dialog closes on the fourth tick, about 4 seconds after load.
        mdbl_TimeInterval -= 1000
        If mdbl_TimeInterval < 0 Then
            DirectCast(source, System.Timers.Timer).Enabled = False
            ' Elapsed fires on a thread-pool thread, so DialogResult is set through the
            ' Dispatcher. Parent must be a WC_DialogWindow or the cast throws.
            Dispatcher.Invoke(Sub() DirectCast(Me.Parent, WC_DialogWindow).DialogResult = True)
        End If
    End Sub


End Class
