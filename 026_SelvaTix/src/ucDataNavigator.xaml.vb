' Turns its buttons into events for a host and steps a selection through the ddNavigator drop-down
' list. New, Save, Search and Delete clicks are passed on as NewRecord, SaveRecords, SearchRecords
' and DeleteCurrentRecord, with the original sender and arguments. First, Previous, Next and Last
' work only on ddNavigator's SelectedIndex and keep it inside the list's bounds. DataSource only
' stores and returns a DataView.
Imports BelreNo
Imports System.Data
Public Class ucDataNavigator


#Region "Events"
    Public Event NextRecord(sender As Object, e As RoutedEventArgs)
    Public Event PreviousRecord(sender As Object, e As RoutedEventArgs)
    Public Event FirstRecord(sender As Object, e As RoutedEventArgs)
    Public Event LastRecord(sender As Object, e As RoutedEventArgs)
    Public Event SaveRecords(sender As Object, e As RoutedEventArgs)
    Public Event DeleteCurrentRecord(sender As Object, e As RoutedEventArgs)
    Public Event SearchRecords(sender As Object, e As RoutedEventArgs)
    Public Event NewRecord(sender As Object, e As RoutedEventArgs)

#End Region

#Region "Properties"
    Private mobj_DataSource As DataView
    Public Property DataSource() As DataView
        Get
            Return mobj_DataSource
        End Get
        Set(ByVal value As DataView)
            mobj_DataSource = value
        End Set
    End Property

#End Region

    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
        ' The click's own sender is passed on, so handlers of these events receive the clicked
        ' button rather than this control.
        RaiseEvent NewRecord(sender, e)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
        RaiseEvent SaveRecords(sender, e)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As RoutedEventArgs) Handles btnSearch.Click
        RaiseEvent SearchRecords(sender, e)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click
        RaiseEvent DeleteCurrentRecord(sender, e)
    End Sub

    Private Sub ddNavigator_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ddNavigator.SelectionChanged

    End Sub

    Private Sub btnFirst_Click(sender As Object, e As RoutedEventArgs) Handles btnFirst.Click
        ' The > 0 test skips the assignment when the first item is already selected or when
        ' nothing is selected (SelectedIndex -1).
        If ddNavigator.SelectedIndex > 0 Then
            ddNavigator.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As RoutedEventArgs) Handles btnPrevious.Click
        ' At index 0, or with no selection (-1), the test fails and the selection stays where it
        ' is.
        If ddNavigator.SelectedIndex > 0 Then
            ddNavigator.SelectedIndex = ddNavigator.SelectedIndex - 1
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As RoutedEventArgs) Handles btnNext.Click
        ' The last valid index is Items.Count - 1. With 5 items, index 4 stops Next. With no
        ' selection (-1) and any items, Next selects index 0.
        If ddNavigator.SelectedIndex < ddNavigator.Items.Count - 1 Then
            ddNavigator.SelectedIndex = ddNavigator.SelectedIndex + 1
        End If
    End Sub

    Private Sub btnLast_Click(sender As Object, e As RoutedEventArgs) Handles btnLast.Click
        ' With 5 items and index 2, Last sets index 4. With an empty list, Count - 1 is -1, so a
        ' SelectedIndex of -1 fails the test and nothing changes.
        If ddNavigator.SelectedIndex < ddNavigator.Items.Count - 1 Then
            ddNavigator.SelectedIndex = ddNavigator.Items.Count - 1
        End If
    End Sub
End Class
