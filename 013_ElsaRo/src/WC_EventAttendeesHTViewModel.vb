''' <summary>
''' View model that holds one WC_EventAttendeesHT object behind the EventAttendeesHT property and
''' keeps its own attendee manager, plus a handler that stamps a collection state on the profile
''' wrapped by each newly added or removed profile view model.
''' </summary>
Public Class WC_EventAttendeesHTViewModel


    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Created as a field initializer, so each view model instance gets its own manager.
    ''' </summary>
    Private mobj_EventAttendeesHTManager As New BelreNo.WC_EventAttendeesHTManager
    Private mobj_EventAttendeeHT As WelviNo.WC_EventAttendeesHT

    Public Property EventAttendeesHT() As WelviNo.WC_EventAttendeesHT
        Get
            Return mobj_EventAttendeeHT
        End Get
        Set(ByVal value As WelviNo.WC_EventAttendeesHT)
            mobj_EventAttendeeHT = value
        End Set
    End Property

    ''' <summary>
    ''' These capability checks return True unconditionally, so they never block an action.
    ''' </summary>
    Private Function CanSave() As Boolean
        Return True
    End Function
    Private Function CanNew() As Boolean
        Return True
    End Function
    Private Function CanDelete() As Boolean
        Return True
    End Function

    Public Sub New()

    End Sub

    Protected Overrides Sub OnDispose()

    End Sub

    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)

    End Sub

    Private Sub CollectionChanged_Profiles(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            ' Each new item is cast to WC_ProfileViewModel; an item of any other type raises an
            ' InvalidCastException inside the loop.
            For Each objItem As WC_ProfileViewModel In e.NewItems

                ' The state goes on the wrapped Profile, not on the view model: Add marks it
                ' Added, Remove marks it Removed, and any other action leaves it unchanged.
                Select Case e.Action

                    Case Specialized.NotifyCollectionChangedAction.Add
                        objItem.Profile.ObjectCollectionState = WelviNo.WC_Profile.WC_ObjectCollectionState.Added

                    Case Specialized.NotifyCollectionChangedAction.Remove
                        objItem.Profile.ObjectCollectionState = WelviNo.WC_Profile.WC_ObjectCollectionState.Removed

                End Select
            Next
        End If

    End Sub


End Class
