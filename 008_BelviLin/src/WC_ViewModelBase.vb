Imports System.ComponentModel
Imports System.Windows
''' <summary>
''' Base class for all ViewModel classes in the application.
''' It provides support for property change notifications
''' and has a DisplayName property.
''' </summary>
Public Class WC_ViewModelBase : Implements INotifyPropertyChanged, IDisposable

#Region "Properties\Members- public"
    Public Property BackgroundWorker As Object
    Public Property HostApplicationIsWPF As Boolean = True
#End Region

#Region "Methods - Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Methods - Display Name"
#Region "Methods - Debugging Aides"
    Private mstr_DisplayName As String
    Private mbol_ThrowOnInvalidPropertyName As Boolean

    ''' <summary>
    ''' Returns the user-friendly name of this object.
    ''' Child classes can set this property to a new value,
    ''' or override it to determine the value on-demand.
    ''' </summary>
    Public Overridable Property DisplayName As String
        Get
            Return mstr_DisplayName
        End Get
        Protected Set(value As String)
            mstr_DisplayName = value
        End Set
    End Property
    ''' <summary>
    ''' Warns the developer if this object does not have
    ''' a public property with the specified name. This 
    ''' method does not exist in a Release build.
    ''' </summary>
    <Conditional("DEBUG"), DebuggerStepThrough()>
    Public Sub VerifyPropertyName(propertyName As String)
        ' Verify that the property name matches a real,
        ' public, instance property on this object.
        If (TypeDescriptor.GetProperties(Me)(propertyName) Is Nothing) Then
            Dim msg As String = "Invalid property name: " & propertyName

            If (Me.ThrowOnInvalidPropertyName) Then
                Throw New Exception(msg)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns whether an exception is thrown
    ''' when an invalid property name is passed to the VerifyPropertyName method.
    ''' The default value is false.
    ''' </summary>
    Protected Overridable Property ThrowOnInvalidPropertyName As Boolean
        Get
            Return mbol_ThrowOnInvalidPropertyName
        End Get
        Set(value As Boolean)
            mbol_ThrowOnInvalidPropertyName = value
        End Set
    End Property
#End Region
#End Region

#Region "Methods - Property Change"
    ''' <summary>
    ''' Raised when a property on this object has a new value.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises this object's PropertyChanged event.
    ''' </summary>
    ''' <param name="propertyName">The property that has a new value.</param>
    Protected Overridable Sub OnPropertyChanged(propertyName As String)
        Me.VerifyPropertyName(propertyName)

        Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (handler IsNot Nothing) Then
            Dim e As New PropertyChangedEventArgs(propertyName)
            handler(Me, e)
        End If
    End Sub
#End Region

#Region " IDisposable Members"
    ''' <summary>
    ''' Disposes the general resources used by all child classes
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.OnDispose()
    End Sub
    ''' <summary>
    ''' Use this method if you have unmanged resources which you want to dispose when the Dispose method for this object is called.
    ''' </summary>
    Protected Overridable Sub OnDispose()
        'to Be Overriden By Child Type
    End Sub
#End Region

#Region "Enums"
    Public Enum DialogPrompts
        YesNo
        Ok
        OkCancel
        YesNoCancel
    End Enum
    Public Enum DialogResult
        No
        Yes
        Ok
        Cancel
    End Enum
#End Region

#Region "Methods-Dialogs"
    Public Function DisplayDialog(DialogPrompts As DialogPrompts, Message As String, Title As String) As DialogResult
        Dim DR As DialogResult = DialogResult.Ok

        Select Case DialogPrompts
            Case DialogPrompts.YesNo
                If Me.HostApplicationIsWPF Then
                    Dim result As MessageBoxResult = MessageBox.Show(Message, Title, MessageBoxButton.YesNo)
                    Select Case result
                        Case MessageBoxResult.Yes
                            DR = DialogResult.Yes
                        Case MessageBoxResult.No
                            DR = DialogResult.No
                    End Select
                End If
            Case DialogPrompts.Ok
                If Me.HostApplicationIsWPF Then
                    Dim result As MessageBoxResult = MessageBox.Show(Message, Title, MessageBoxButton.OK)
                    If result = MessageBoxResult.OK Then
                        DR = DialogResult.Ok
                    End If
                End If
            Case DialogPrompts.OkCancel
                If Me.HostApplicationIsWPF Then
                    Dim result As MessageBoxResult = MessageBox.Show(Message, Title, MessageBoxButton.OKCancel)
                    Select Case result
                        Case MessageBoxResult.OK
                            DR = DialogResult.Ok
                        Case MessageBoxResult.Cancel
                            DR = DialogResult.Cancel
                    End Select
                End If
            Case DialogPrompts.YesNoCancel
                If Me.HostApplicationIsWPF Then
                    Dim result As MessageBoxResult = MessageBox.Show(Message, Title, MessageBoxButton.YesNoCancel)
                    Select Case result
                        Case MessageBoxResult.Yes
                            DR = DialogResult.Yes
                        Case MessageBoxResult.No
                            DR = DialogResult.No
                        Case MessageBoxResult.Cancel
                            DR = DialogResult.Cancel
                    End Select
                End If
        End Select

        Return DR
    End Function

#End Region

End Class
