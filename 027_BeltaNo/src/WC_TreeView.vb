' Attached command for WC_TreeView that runs whenever the tree's selection changes.
' SetSelectedItemChangedCommand stores the command in the attached property and keeps one
' WC_SelectedItemChangedHandler per tree in a shared dictionary. That handler subscribes to
' SelectedItemChanged and executes the command.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class WC_TreeView : Inherits TreeView

End Class

Public NotInheritable Class WC_TreeViewCommands : Inherits DependencyObject
    Public Shared ReadOnly SelectedItemChangedCommandProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("SelectedItemChangedCommand",  ' name of the property
        GetType(ICommand), GetType(WC_TreeViewCommands),
        New PropertyMetadata(CObj(Nothing))) ' initial value

    ''' <summary>
    ''' Entries are replaced but never removed here, so each tree given a command stays referenced
    ''' by this shared dictionary.
    ''' </summary>
    Private Shared _selectedItemChangedHandlers As New Dictionary(Of WC_TreeView, WC_SelectedItemChangedHandler)()


    ''' <summary>
    ''' The private constructor means the class only hosts shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function GetSelectedItemChangedCommand(target As WC_TreeView) As ICommand
        Return DirectCast(target.GetValue(SelectedItemChangedCommandProperty), ICommand)
    End Function

    ''' <summary>
    ''' The event is hooked only by this method; setting the property through SetValue or a binding
    ''' stores the command without subscribing. On a repeat call, the old handler is disposed, which
    ''' unhooks it, before a new one subscribes, so a tree runs only its latest command.
    ''' </summary>
    Public Shared Sub SetSelectedItemChangedCommand(target As WC_TreeView, command As ICommand)
        target.SetValue(SelectedItemChangedCommandProperty, command)

        If Not _selectedItemChangedHandlers.ContainsKey(target) Then
            _selectedItemChangedHandlers.Add(target, New WC_SelectedItemChangedHandler(target, command))
        Else

            If _selectedItemChangedHandlers(target) IsNot Nothing Then
                _selectedItemChangedHandlers(target).Dispose()
            End If

            _selectedItemChangedHandlers(target) = New WC_SelectedItemChangedHandler(target, command)
        End If
    End Sub


    Private Class WC_SelectedItemChangedHandler
        Implements IDisposable
        Private _treeView As WC_TreeView
        Private _command As ICommand

        Public Sub New(treeView As TreeView, command As ICommand)
            _treeView = DirectCast(treeView, WC_TreeView)
            _command = command
            AddHandler _treeView.SelectedItemChanged, AddressOf TreeView_SelectedItemChanged
        End Sub

        ''' <summary>
        ''' Executes with the tree itself as the parameter rather than the newly selected item, and
        ''' without checking CanExecute.
        ''' </summary>
        Private Sub TreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
            _command.Execute(_treeView)
        End Sub

        Private disposedValue As Boolean = False

        ''' <summary>
        ''' disposedValue ensures the event is unhooked at most once; the disposing flag is not
        ''' consulted.
        ''' </summary>
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                RemoveHandler _treeView.SelectedItemChanged, AddressOf TreeView_SelectedItemChanged
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class
End Class
