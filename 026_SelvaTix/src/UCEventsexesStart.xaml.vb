' Lets the user search events by keyword and date range and open the pending signup and submission
' views. The search handler reads its dates from the DataContext, which must be a
' WC_EventStartViewModel, and passes the matching events back to it through LoadGrids.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports System.Windows.Controls
Imports System.ComponentModel
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports ElsaRo
Imports BeltaNo

Public Class ucEventsSelectStart
    Inherits WC_UserControl

#Region "Constructors"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#End Region

#Region "XAML Control Events"

    ''' <summary>
    ''' Collects the EventID of each holding-tank signup record in order, with no deduplication, so
    ''' an event with three signups appears three times in the list passed on.
    ''' </summary>
    Private Sub lnkPendingEventRegistrations_Click(sender As Object, e As RoutedEventArgs) Handles lnkPendingEventRegistrations.Click
        Dim myEventIDs As Generic.List(Of Integer) = New Generic.List(Of Integer)
        Dim myEventSignUpsHTManager As WC_EventSignUpsHTManager = New WC_EventSignUpsHTManager
        Dim myEventSignUpsHTList As Generic.List(Of WelviNo.WC_EventSignUpsHT) = New Generic.List(Of WelviNo.WC_EventSignUpsHT)

        myEventSignUpsHTList = myEventSignUpsHTManager.GetAllEventSignUpsHTList()

        'Create List of all events with signups.
        For Each myEventSignUpsHT As WelviNo.WC_EventSignUpsHT In myEventSignUpsHTList
            myEventIDs.Add(myEventSignUpsHT.EventID)
        Next

        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(myEventIDs)

    End Sub

    Private Sub lnkPendingEventRegistrationsPerEvent_Click()
    End Sub

    Private Sub lnkViewEditEvent_Click()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As RoutedEventArgs) Handles btnSearch.Click

        Dim myEventManager As WC_EventManager = New WC_EventManager
        Dim myEvents As Generic.List(Of WC_Event) = New Generic.List(Of WC_Event)
        ' DirectCast throws if DataContext is some other type, and a Nothing DataContext fails on
        ' the property read below.
        Dim myWorkspace As WC_EventStartViewModel = DirectCast(DataContext, WC_EventStartViewModel)

        ' If the start date is after the end date, for example start on the 10th and end on the
        ' 5th, the end date picker is set to the start date before the search runs.
        If (myWorkspace.StartDate > myWorkspace.EndDate) Then
            dteEndDate.SelectedValue = myWorkspace.StartDate
        End If

        myEvents = myEventManager.GetEventListFromKeywordAndDateRange(txtSearch.Text, myWorkspace.StartDate, myWorkspace.EndDate)

        myWorkspace.LoadGrids(myEvents)

    End Sub

    Private Sub lnkPendingEventSubmissions_Click(sender As Object, e As RoutedEventArgs) Handles lnkPendingEventSubmissions.Click
        WC_WPFCommands.Event_ViewPendingEventSubmissions()

    End Sub

#End Region

#Region "Load/Show Control"

    Private Sub WC_UserControl_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
    End Sub

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Offsets today by Days, so -7 gives the date one week ago and 0 gives today.
    ''' </summary>
    Private Function GetDate(ByVal Days As Integer) As Date
        Return Date.Today.AddDays(Days)

    End Function


#End Region


End Class
