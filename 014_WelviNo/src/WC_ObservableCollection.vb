Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Data

<Serializable>
Public Class WC_ObservableCollection(Of T)
  Inherits System.Collections.ObjectModel.ObservableCollection(Of T)

  ''' <summary>
  ''' Stays unbound until CollectionView is first read. Held as Object and made on that first read,
  ''' so that a collection can be made where WPF's PresentationFramework is absent (Mono): a field's
  ''' type is loaded with the class.
  ''' </summary>
  Private mobj_CollectionViewSource As Object = Nothing
  ''' <summary>
  ''' Setting this False after construction keeps the state marking but stops attaching and
  ''' detaching item PropertyChanged handlers.
  ''' </summary>
  Private mbol_AddObjectPropertyChangedHandlers As Boolean = True
  Private mstr_Name As String = ""

#Region " Properties of the Class' member variables."
  Public Property AddObjectPropertyChangedHandlers As Boolean
    Get
      Return mbol_AddObjectPropertyChangedHandlers
    End Get
    Set(value As Boolean)
      mbol_AddObjectPropertyChangedHandlers = value
    End Set
  End Property

  Public Property Name As String
    Get
      Return mstr_Name
    End Get
    Set(ByVal Value As String)
      mstr_Name = Value
    End Set
  End Property
#End Region

#Region " Initialize objects of this class' member variables."
  Public Sub New()
    MyBase.New()
    AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
  End Sub

  ''' <summary>
  ''' Items passed in are loaded before CollectionChanged is attached, so they are not marked Added
  ''' and get no PropertyChanged handler.
  ''' </summary>
  Public Sub New(
          list As List(Of T))
    MyBase.New(list)
    AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
  End Sub

  Public Sub New(
          collection As IEnumerable(Of T))
    MyBase.New(collection)
    AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
  End Sub

  ''' <summary>
  ''' With False no CollectionChanged handler is attached at all, so items are never marked Added,
  ''' Removed or Modified.
  ''' </summary>
  Public Sub New(
      AddObjectPropertyChangedHandlers As Boolean)
    MyBase.New()
    Me.AddObjectPropertyChangedHandlers = AddObjectPropertyChangedHandlers
    If Me.AddObjectPropertyChangedHandlers = True Then
      AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
    End If
  End Sub

  Public Sub New(
          list As List(Of T),
          AddObjectPropertyChangedHandlers As Boolean)
    MyBase.New(list)
    Me.AddObjectPropertyChangedHandlers = AddObjectPropertyChangedHandlers
    If Me.AddObjectPropertyChangedHandlers = True Then
      AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
    End If
  End Sub

  Public Sub New(
          collection As IEnumerable(Of T),
          AddObjectPropertyChangedHandlers As Boolean)
    MyBase.New(collection)
    Me.AddObjectPropertyChangedHandlers = AddObjectPropertyChangedHandlers
    If Me.AddObjectPropertyChangedHandlers = True Then
      AddHandler MyBase.CollectionChanged, AddressOf CollectionChanged
    End If
  End Sub
#End Region

#Region " Properties for the member variables."
  ''' <summary>
  ''' Declared as the ICollectionView interface (WindowsBase) that the view implements, not as WPF's
  ''' CollectionView class, so that the collection type can be reflected over and made by
  ''' reflection (serializers, Activator) where PresentationFramework is absent (Mono).
  ''' </summary>
  Public ReadOnly Property CollectionView As System.ComponentModel.ICollectionView
    Get
      If mobj_CollectionViewSource Is Nothing Then mobj_CollectionViewSource = New CollectionViewSource
      Dim cvs As CollectionViewSource = CType(mobj_CollectionViewSource, CollectionViewSource)
      If cvs.Source Is Nothing Then
        cvs.Source = Me
      End If
      ' Moves to the first item only when nothing is current. An empty collection returns a view
      ' with no current item.
      If Me.Count > 0 AndAlso cvs.View.CurrentItem Is Nothing Then
        cvs.View.MoveCurrentToFirst()
      End If
      Return cvs.View
    End Get
  End Property
#End Region

#Region " Private methods executed by events."

  Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
    ' The base type must match exactly; a class two levels below WC_DataStructureBase is ignored.
    If sender.GetType.BaseType Is GetType(WC_DataStructureBase) Then
      DirectCast(sender, WC_DataStructureBase).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
    End If
  End Sub  'PropertyValueChanged

  ''' <summary>
  ''' Replace and Move match neither case, so replaced items keep their handler and state. Clear
  ''' raises Reset with no item lists, so cleared items are left untouched.
  ''' </summary>
  Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
    If e.NewItems IsNot Nothing Then
      'This is an Add or it is the insertion of an item in the middle of a collection.
      For Each objChild In e.NewItems
        Select Case e.Action
          Case NotifyCollectionChangedAction.Add
            If objChild.GetType.BaseType Is GetType(WC_DataStructureBase) Then
              If Me.AddObjectPropertyChangedHandlers = True Then
                ' Adding the same instance twice attaches the handler twice; each removal detaches
                ' one.
                AddHandler DirectCast(objChild, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
              End If
              'Set the ObjectCollectionState value.
              objChild.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            Else

            End If

          Case NotifyCollectionChangedAction.Remove
            'Property changed is only monitored for a Remove only one time. We don't need to deal with millions of events raised when
            'the entire collection is deleted from the database. We already know this or we are sent here by an Undo operation.
            If objChild.GetType.BaseType Is GetType(WC_DataStructureBase) Then
              If Me.AddObjectPropertyChangedHandlers = True Then
                RemoveHandler DirectCast(objChild, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
              End If
              'Set the ObjectCollectionState value.
              objChild.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
            End If

        End Select  'NotifyCollectionChangedAction.Add | NotifyCollectionChangedAction.Remove
      Next
    End If

    If e.OldItems IsNot Nothing Then
      'Property changed is only monitored for a Remove only one time. We don't need to deal with millions of events raised when
      'the entire collection is deleted from the database. We already know this or we are sent here by an Undo operation.
      For Each objChild In e.OldItems
        Select Case e.Action
          Case NotifyCollectionChangedAction.Add
            If objChild.GetType.BaseType Is GetType(WC_DataStructureBase) Then
              If Me.AddObjectPropertyChangedHandlers = True Then
                AddHandler DirectCast(objChild, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
              End If
              'Set the ObjectCollectionState value.
              objChild.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            Else

            End If

          Case NotifyCollectionChangedAction.Remove
            If objChild.GetType.BaseType Is GetType(WC_DataStructureBase) Then
              If Me.AddObjectPropertyChangedHandlers = True Then
                ' A removed item keeps the Removed state after leaving the list and no longer
                ' reports Modified.
                RemoveHandler DirectCast(objChild, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
              End If
              'Set the ObjectCollectionState value.
              objChild.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
            End If

        End Select  'NotifyCollectionChangedAction.Add | NotifyCollectionChangedAction.Remove
      Next
    End If

  End Sub 'CollectionChanged

  ''' <summary>
  ''' Matches the property name case-insensitively, ignoring surrounding spaces. Items without that
  ''' property add nothing, and an empty collection returns 0. For example, Amount values 2.5, 4 and
  ''' "n/a" total 6.5.
  ''' </summary>
  Public Function GetCollectionPropertyTotal(PropertyName As String) As Double
    Dim dblTotal As Double = 0.0

    For Each objChild In Me
      For Each prpChild As PropertyInfo In objChild.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public)
        ' PropertyName must not be Nothing once an item is present.
        If prpChild.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
          'The property is found, increment the total.
          Dim objPropertyValue As Object = Nothing
          objPropertyValue = prpChild.GetValue(objChild, Nothing)
          If objPropertyValue Is Nothing Then
            objPropertyValue = WC_DataStructureBase.GetObjectDefaultValue(prpChild.PropertyType)
          End If
          Dim dblValue As Double = 0.0
          ' Parsing uses the current culture, so "1,5" reads differently by locale. Values that do
          ' not parse, such as True, are skipped.
          If Double.TryParse(objPropertyValue.ToString, dblValue) Then
            dblTotal += dblValue
          End If
        End If
      Next

    Next

    Return dblTotal

  End Function  'GetCollectionPropertyTotal
#End Region

End Class  'WC_ObservableCollection
