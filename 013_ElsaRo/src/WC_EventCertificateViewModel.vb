''' <summary>
''' Loads, once at construction, the attendees of one event who are flagged as attended, and exposes
''' them to the UI as a CollectionView over an observable collection.
''' </summary>
Public Class WC_EventCertificateViewModel
    Inherits WC_ViewModelBase

    Private mobj_EventAttendeeCollection As New ObjectModel.ObservableCollection(Of WelviNo.WC_EventAttendee)
    Private mobj_EventAttendeeCollectionViewSource As New System.Windows.Data.CollectionViewSource
    Private mobj_EventAttendeeManager As New BelreNo.WC_EventAttendeeManager

    Public ReadOnly Property EventAttendeeCollectionView As System.Windows.Data.CollectionView
        Get
            Return mobj_EventAttendeeCollectionViewSource.View
        End Get
    End Property
    Public Sub New(ByVal EventID As Integer)
        ' Both flags are set before the query so the attendees returned come with their event and
        ' sign-up data mapped in.
        mobj_EventAttendeeManager.IncludeEventInDataMapping = True
        mobj_EventAttendeeManager.IncludeEventSignUpInDataMapping = True
        For Each objEventAttendee As WelviNo.WC_EventAttendee In mobj_EventAttendeeManager.GetEventAttendeesForEventFlaggedAsAttended(EventID)
            mobj_EventAttendeeCollection.Add(objEventAttendee)
        Next
        ' The source is attached only after the collection is filled; EventAttendeeCollectionView
        ' returns this source's view.
        mobj_EventAttendeeCollectionViewSource.Source = mobj_EventAttendeeCollection
    End Sub

End Class
