Imports Microsoft.Win32
Imports System.Reflection
Imports System.Collections

''' <summary>
''' Removes UserPreferenceChanged handlers from SystemEvents by reading its private _handlers
''' dictionary through reflection. It depends on those internal field names in the .NET Framework.
''' </summary>
Public Class WC_UnhookSystemEventUserPreferenceChangedEvent

    ''' <summary>
    ''' Maintain a reference to the SystemEvents._handlers
    ''' member.  This way we can look if the UserPreferenceChanged
    ''' event has any listeners later.
    ''' </summary>
    Private Shared _UserPreferenceChangedList As IList = Nothing

    ''' <summary>
    ''' Removes all handlers that are set for-
    '''  UserPreferenceChangedEventHandler
    ''' </summary>
    ''' <param name="pObjectToUnhook">Object which should get
    ''' removed.</param>
    Public Shared Sub UnhookObject(ByVal pObjectToUnhook As Object)
        ' The list is looked up once and cached. If it was not found, the lookup is repeated on
        ' the next call.
        If _UserPreferenceChangedList Is Nothing Then
            GetUserPreferenceChangedList()
        End If

        SearchListAndRemoveEventHandlers(pObjectToUnhook)
    End Sub

    ''' <summary>
    ''' Get the list of the UserPreferenceChanged event.
    ''' </summary>
    Private Shared Sub GetUserPreferenceChangedList()
        Dim T As Type = GetType(SystemEvents)

        ' If no _handlers field exists, f is Nothing and the next line throws.
        Dim f As FieldInfo = T.GetField("_handlers", BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.FlattenHierarchy Or BindingFlags.GetField)

        Dim events As Object = f.GetValue(Nothing)
        Dim dic As IDictionary = TryCast(events, IDictionary)
        ' Each dictionary value is taken as the list of entries for one event. The type of the
        ' first entry's delegate identifies which event the list belongs to.
        Dim enumerator As IDictionaryEnumerator = dic.GetEnumerator()

        While enumerator.MoveNext()
            Dim current As Object = enumerator.Current
            Dim entry As DictionaryEntry = CType(current, DictionaryEntry)

            Dim item As IList = TryCast(entry.Value, IList)
            Dim listDeleted As New List(Of [Delegate])()

            ' An empty list cannot be identified. If UserPreferenceChanged has no handlers yet,
            ' nothing is cached and later calls search again.
            If item.Count > 0 AndAlso item(0) IsNot Nothing Then
                Dim deleg As [Delegate] = GetDelegateFromSystemEventInvokeInfo(item(0))

                If TypeOf deleg Is UserPreferenceChangedEventHandler Then
                    ' The list reference itself is kept, not a copy, so later searches also see
                    ' handlers added after this point.
                    _UserPreferenceChangedList = item
                End If
            End If

            If _UserPreferenceChangedList IsNot Nothing Then
                Return
            End If
        End While


    End Sub

    ''' <summary>
    ''' Search the _UserPreferenceChangedList for the given
    ''' object to remove the handlers for the list.
    ''' </summary>
    ''' <param name="pObjectToUnhook">Object that should be removed.</param>
    Private Shared Sub SearchListAndRemoveEventHandlers(ByVal pObjectToUnhook As Object)
        If _UserPreferenceChangedList Is Nothing Then
            Return
        End If

        ' Matches are collected first and removed afterwards, because RemoveHandler changes the
        ' list being enumerated.
        Dim listToDelete As New List(Of UserPreferenceChangedEventHandler)()

        For Each obj As Object In _UserPreferenceChangedList
            Dim handler As UserPreferenceChangedEventHandler = TryCast(GetDelegateFromSystemEventInvokeInfo(obj), UserPreferenceChangedEventHandler)
            If handler IsNot Nothing Then
                ' Targets are compared by reference. Shared handlers have Nothing as their Target
                ' and match only when Nothing is passed.
                If handler.Target Is pObjectToUnhook Then
                    listToDelete.Add(handler)
                End If
            End If
        Next

        For Each handlerToRemove As UserPreferenceChangedEventHandler In listToDelete
            RemoveHandler SystemEvents.UserPreferenceChanged, handlerToRemove
        Next
    End Sub

    ''' <summary>
    ''' Does nothing until UnhookObject has found and cached the list. After that, it removes every
    ''' UserPreferenceChanged handler in the process.
    ''' </summary>
    Public Shared Sub RemoveAllEventHandlers()
        If _UserPreferenceChangedList Is Nothing Then
            Return
        End If

        Dim listToDelete As New List(Of UserPreferenceChangedEventHandler)()

        For Each obj As Object In _UserPreferenceChangedList
            Dim handler As UserPreferenceChangedEventHandler = TryCast(GetDelegateFromSystemEventInvokeInfo(obj), UserPreferenceChangedEventHandler)
            If handler IsNot Nothing Then
                listToDelete.Add(handler)
            End If
        Next

        For Each handlerToRemove As UserPreferenceChangedEventHandler In listToDelete
            RemoveHandler SystemEvents.UserPreferenceChanged, handlerToRemove
        Next
    End Sub


    ''' <summary>
    ''' Get from the given object the _delegate field via
    ''' reflection.
    ''' </summary>
    ''' <param name="pSystemEventInvokeInfo">Fieldinfo to 
    ''' read the field '_delegate'.</param>
    ''' <returns>Value of _delegate</returns>
    Private Shared Function GetDelegateFromSystemEventInvokeInfo(ByVal pSystemEventInvokeInfo As Object) As [Delegate]
        Dim typeOfSystemEventInvokeInfo As Type = pSystemEventInvokeInfo.[GetType]()
        ' Throws NullReferenceException if the entry's type has no _delegate field.
        Dim fieldDelegate As FieldInfo = typeOfSystemEventInvokeInfo.GetField("_delegate", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.FlattenHierarchy Or BindingFlags.GetField)
        Dim deleg As [Delegate] = TryCast(fieldDelegate.GetValue(pSystemEventInvokeInfo), [Delegate])

        Return deleg
    End Function
End Class
