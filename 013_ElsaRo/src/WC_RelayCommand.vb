' Adapts a required execute delegate and an optional canExecute predicate to ICommand, so a view
' model can expose a method as a bindable command. The command never raises its own enable-state
' change and relies on WPF's CommandManager requery instead.
Imports System
Imports System.Windows.Input


Public Class WC_RelayCommand
    Implements ICommand


#Region "Fields"

    Private ReadOnly mobj_execute As Action(Of Object)
    Private ReadOnly mobj_canExecute As Predicate(Of Object)

#End Region

    Public Sub New(execute As Action(Of Object))
        Me.New(execute, Nothing)
    End Sub
    Public Sub New(execute As Action(Of Object), canExecute As Predicate(Of Object))
        ' A missing execute delegate is rejected here, so Execute can call it without checking.
        If execute Is Nothing Then
            Throw New ArgumentNullException("execute")
        End If

        Me.mobj_execute = execute
        Me.mobj_canExecute = canExecute
    End Sub
    <System.Diagnostics.DebuggerStepThrough()>
    Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
        ' With no predicate the command is always enabled; otherwise the predicate gets the same
        ' parameter Execute would.
        Return mobj_canExecute Is Nothing OrElse mobj_canExecute(parameter)
    End Function
    Public Custom Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged
        AddHandler(value As EventHandler)
            ' Subscribers join the global RequerySuggested event, which is why the RaiseEvent
            ' block below stays empty.
            AddHandler CommandManager.RequerySuggested, value
        End AddHandler
        RemoveHandler(value As EventHandler)
            RemoveHandler CommandManager.RequerySuggested, value
        End RemoveHandler
        RaiseEvent(sender As Object, e As EventArgs)

        End RaiseEvent
    End Event
    Public Sub Execute(parameter As Object) Implements ICommand.Execute
        mobj_execute(parameter)
    End Sub

End Class
