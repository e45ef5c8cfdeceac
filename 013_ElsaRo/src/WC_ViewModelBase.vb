Imports System.ComponentModel
Imports System.Windows
<Serializable()> _
Public Class WC_ViewModelBase
    Implements INotifyPropertyChanged, IDisposable

    'This is used when automated unit testing needs to check the data on any object that supports backgroundworker.
    'For example, when chekcing for data being loaded or updated asynchronously maybe inside a viewmodel. Unit tests
    'would need to access the background worker object and simply check if its IsBusy parameter is false. This
    'test would only be applied on models or presenters that support async data loading and actually have a background
    'worker object. Models can have asynchronous methods that run different routines to load an array of objects that 
    'a collection control can bind to. Levaraging a background worker to execute the methoods the load data asynchronously
    'would be one way and therefore the backgroundworker.isbusy property could be checked using the unit tests.

    ''' <summary>
    ''' Initialize a public variable to pass in a bacground worker object to check data binding from a UI control. 
    '''                  Background worker controls how data is loaded internally to ensure control is not locked or delayed
    ''' </summary>
    ''' <remarks></remarks>
    Private mobj_BackgroundWorker As Object
    Public Property BackgroundWorker() As Object
        Get
            Return Me.mobj_BackgroundWorker
        End Get
        Set(ByVal value As Object)
            Me.mobj_BackgroundWorker = value
        End Set
    End Property

    Private mbol_HostApplicationIsWPF As Boolean = True

    Public Property HostApplicationIsWPF() As Boolean
        Get
            Return Me.mbol_HostApplicationIsWPF
        End Get
        Set(value As Boolean)
            Me.mbol_HostApplicationIsWPF = value
        End Set
    End Property

    Public Sub New()

    End Sub

#Region " Display Name "

    Private privateDisplayName As String

    ''' <summary>
    ''' Returns the user-friendly name of this object.
    ''' Child classes can set this property to a new value,
    ''' or override it to determine the value on-demand.
    ''' </summary>
    Public Overridable Property DisplayName As String
        Get
            Return privateDisplayName
        End Get
        Protected Set(value As String)
            privateDisplayName = value
        End Set
    End Property

#End Region
#Region " Debugging Aides "

    ''' <summary>
    ''' Warns the developer if this object does not have
    ''' a public property with the specified name. Calls 
    ''' to this method are omitted in a Release build.
    ''' </summary>
    <Conditional("DEBUG"), _
     DebuggerStepThrough()> _
    Public Sub VerifyPropertyName(ByVal propertyName As String)
        ' Verify that the property name matches a real,  
        ' public, instance property on this object.
        If TypeDescriptor.GetProperties(Me)(propertyName) Is Nothing Then
            Dim msg As String = "Invalid property name: " & propertyName

            If Me.ThrowOnInvalidPropertyName Then
                Throw New Exception(msg)
            End If
        End If
    End Sub

    Private privateThrowOnInvalidPropertyName As Boolean

    ''' <summary>
    ''' Returns whether an exception is thrown
    ''' when an invalid property name is passed to the VerifyPropertyName method.
    ''' The default value is false, but subclasses used by unit tests might 
    ''' override this property's getter to return true.
    ''' </summary>
    Protected Overridable Property ThrowOnInvalidPropertyName As Boolean
        Get
            Return privateThrowOnInvalidPropertyName
        End Get
        Set(value As Boolean)
            privateThrowOnInvalidPropertyName = value
        End Set
    End Property

#End Region
#Region " INotifyPropertyChanged Members "

    ''' <summary>
    ''' Raised when a property on this object has a new value.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises this object's PropertyChanged event.
    ''' </summary>
    ''' <param name="propertyName">The property that has a new value.</param>
    Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
        Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent

        If handler IsNot Nothing Then
            Dim e As New PropertyChangedEventArgs(propertyName)
            handler(Me, e)
        End If
    End Sub

#End Region
#Region " IDisposable Members "

    ''' <summary>
    ''' Dispose of the object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        OnDispose()
    End Sub

    ''' <summary>
    ''' Override this to provide an implementation for disposing the object.
    ''' </summary>
    Protected Overridable Sub OnDispose()

    End Sub
    Public Enum DialogPrompts
        YesNo = 0
        Ok = 1
        OkCancel = 2
        YesNoCancel = 3
    End Enum
    Public Enum DialogResult
        No = 0
        Yes = 1
        Ok = 2
        Cancel = 3
    End Enum
    Function DisplayDialog(DialogPrompts As DialogPrompts, Message As String, Title As String) As DialogResult
        Dim Result As New DialogResult
        Result = DialogResult.Ok
        Select Case DialogPrompts
            Case 0
                '0 = YesNo
                Dim MessageBoxResult As System.Windows.MessageBoxResult
                If Me.HostApplicationIsWPF Then
                    MessageBoxResult = System.Windows.MessageBox.Show(Message, Title, MessageBoxButton.YesNo)
                    Select Case MessageBoxResult
                        Case System.Windows.MessageBoxResult.Yes
                            Result = DialogResult.Yes
                        Case System.Windows.MessageBoxResult.No
                            Result = DialogResult.No
                    End Select
                End If
            Case 1
                '1 = Ok
                Dim MessageBoxResult As System.Windows.MessageBoxResult
                If Me.HostApplicationIsWPF Then
                    MessageBoxResult = System.Windows.MessageBox.Show(Message, Title, MessageBoxButton.OK)
                    If MessageBoxResult = System.Windows.MessageBoxResult.OK Then
                        Result = DialogResult.Ok
                    End If
                End If
            Case 2
                '2 = OkCancel
                Dim MessageBoxResult As System.Windows.MessageBoxResult
                If Me.HostApplicationIsWPF Then
                    MessageBoxResult = System.Windows.MessageBox.Show(Message, Title, MessageBoxButton.OKCancel)
                    Select Case MessageBoxResult
                        Case System.Windows.MessageBoxResult.OK
                            Result = DialogResult.Ok
                        Case System.Windows.MessageBoxResult.Cancel
                            Result = DialogResult.Cancel
                    End Select
                End If
            Case 3
                '3 = YesNoCancel
                If Me.HostApplicationIsWPF Then
                    Select Case System.Windows.MessageBox.Show(Message, Title, MessageBoxButton.YesNoCancel)
                        Case System.Windows.MessageBoxResult.Yes
                            Result = DialogResult.Yes
                        Case System.Windows.MessageBoxResult.No
                            Result = DialogResult.No
                        Case System.Windows.MessageBoxResult.Cancel
                            Result = DialogResult.Cancel
                    End Select
                End If
        End Select
        Return Result
    End Function
#End Region ' IDisposable Members

End Class
