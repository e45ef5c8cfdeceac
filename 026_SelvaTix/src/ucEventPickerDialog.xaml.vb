' Lets the user pick one upcoming event from a list. On load the header is applied and a
' background worker fetches the upcoming events through WC_EventManager. The completion handler
' either reports the error, says there are none, or binds a sorted view to lstEvents. Clicking a
' row's link button stores that row's event in SelectedEvent and sets the parent window's
' DialogResult to True, so the caller reads SelectedEvent after the dialog returns.
Imports System.Windows
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports BeltaNo
Public Class ucEventPickerDialog
    Inherits WC_UserControl

#Region " Private Variables "

    Private mstr_HeaderText As String = ""
    ''' <summary>
    ''' Stays Nothing until a row's link is clicked.
    ''' </summary>
    Private mobj_SelectedEvent As WC_Event = Nothing

#End Region

#Region " Public Properties "

    Public Property HeaderText As String
        Get
            Return mstr_HeaderText
        End Get
        Set(value As String)
            mstr_HeaderText = value
        End Set
    End Property

    Public Property SelectedEvent As WC_Event
        Get
            Return mobj_SelectedEvent
        End Get
        Set(value As WC_Event)
            mobj_SelectedEvent = value
        End Set
    End Property


#End Region

#Region "Event Handlers"


    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        'Set Header 
        If mstr_HeaderText.Trim <> "" Then lblHeaderText.Content = mstr_HeaderText

        Dim BW1 As New WC_WPFBackgroundWorker()
        AddHandler BW1.DoWork, AddressOf BackgroundWorker_DoWork
        AddHandler BW1.RunWorkerCompleted, AddressOf BackgroundWorker_RunWorkerCompleted
        BW1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objEventManager As WC_EventManager = New WC_EventManager

        ' Runs off the UI thread. The list reaches the completed handler through e.Result, and any
        ' exception thrown here arrives there as e.Error.
        e.Result = objEventManager.GetUpcomingEvents
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If

        Dim Events As List(Of WC_Event) = CType(e.Result, List(Of WC_Event))

        If Events.Count > 0 Then
            Dim CVS As New CollectionViewSource()
            ' newsd is added first, so events are ordered by EventDate. sd then orders events that
            ' share a date by EventName.
            Dim sd, newsd As New System.ComponentModel.SortDescription()
            newsd.Direction = System.ComponentModel.ListSortDirection.Ascending
            newsd.PropertyName = "EventDate"
            sd.Direction = System.ComponentModel.ListSortDirection.Ascending
            sd.PropertyName = "EventName"

            CVS.SortDescriptions.Add(newsd)
            CVS.SortDescriptions.Add(sd)
            CVS.Source = Events
            lstEvents.ItemsSource = CVS.View

            ' The list is enabled only when there are events. Index 0 is the earliest event in the
            ' sorted view.
            lstEvents.IsEnabled = True
            lstEvents.SelectedIndex = 0
        Else
            ' With an empty result nothing is bound, and the dialog stays open after the message.
            WC_WPFDisplayMessage.DisplayInformationMessage("There are no upcoming events to choose from.", Nothing)
        End If

    End Sub

    Private Sub lnkRecentEvents_Click(sender As Object, e As RoutedEventArgs)
        ' Each row's link button has that row's WC_Event as its DataContext. Parent is cast to
        ' Window, so this control must be the window's direct content.
        SelectedEvent = CType(CType(sender, WC_LinkButton).DataContext, WC_Event)
        DirectCast(Me.Parent, Window).DialogResult = True
    End Sub

#End Region


End Class
