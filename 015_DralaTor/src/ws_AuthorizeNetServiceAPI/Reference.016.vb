' Wraps the outcome of each asynchronous customer-profile service call in a typed event-arguments
' class, and every class has the same shape. Each one keeps the raw object array passed to its
' Friend constructor. The error, the cancellation flag and the caller's state go to the base
' AsyncCompletedEventArgs. Reading Result first checks that the call succeeded and was not
' cancelled, then casts the first array element to that operation's response type. A handler
' should therefore check Error or Cancelled before reading Result, or catch what Result throws.
' Option Strict Off allows implicit narrowing and late binding in the file, but each Result uses
' an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_AuthorizeNetServiceAPI
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateCustomerProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for the create-profile call. Only element 0 is ever read, so any
        ''' further elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly, so consumers receive these
        ''' arguments but cannot build them. The array is stored by reference, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the exception, the cancelled flag and the user state. These
            ' back its Error, Cancelled and UserState properties and the check made in Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CreateCustomerProfileResponseType
            Get
                ' Throws before any cast is tried: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. A failed
                ' call therefore never returns a misleading Nothing.
                Me.RaiseExceptionIfNecessary
                ' On success, element 0 must be a CreateCustomerProfileResponseType or Nothing.
                ' Nothing passes through CType unchanged, and any other type raises
                ' InvalidCastException.
                Return CType(Me.results(0),CreateCustomerProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateCustomerPaymentProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the create-profile arguments, with the payment-profile reply at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Result reads the stored array only when it is asked for, so a change made to the
            ' same array after construction would be visible through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CreateCustomerPaymentProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' If the call succeeded but the results array is Nothing, this index raises
                ' NullReferenceException; if the array is empty, it raises
                ' IndexOutOfRangeException. Neither case returns Nothing.
                Return CType(Me.results(0),CreateCustomerPaymentProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateCustomerShippingAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array stays with this instance for its whole life, and every read of Result
            ' indexes it again.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CreateCustomerShippingAddressResponseType
            Get
                ' The check runs on every read, so reading Result twice after an error throws
                ' twice. Handlers that only need the failure can read Error and skip Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateCustomerShippingAddressResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored array is the only source of the get-profile reply; nothing else on this
            ' class holds it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCustomerProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: if the call finished with Error set, Result throws and results(0) is
                ' never touched. If Error is Nothing and Cancelled is False, the element is cast
                ' to GetCustomerProfileResponseType and returned.
                Return CType(Me.results(0),GetCustomerProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerPaymentProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as given. The payment-profile reply is expected at position 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCustomerPaymentProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast target differs from the get-profile class, so a reply of the wrong
                ' operation's type fails here with InvalidCastException instead of being returned.
                Return CType(Me.results(0),GetCustomerPaymentProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerShippingAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for later casting in Result. The constructor itself does no validation of the
            ' array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCustomerShippingAddressResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Cancellation wins over the cast: if Cancelled is True, this read throws even
                ' when results(0) holds a reply.
                Return CType(Me.results(0),GetCustomerShippingAddressResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateCustomerProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The update-profile reply is kept untyped until Result casts it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateCustomerProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' No cached typed value exists, so each read performs the check and the cast again
                ' and returns the same element.
                Return CType(Me.results(0),UpdateCustomerProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateCustomerPaymentProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the exception, flag and state go to the base class; the array is the one piece
            ' this subclass owns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateCustomerPaymentProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Callers should read Error first. If they don't, this property surfaces the
                ' failure as an exception at the point of reading.
                Return CType(Me.results(0),UpdateCustomerPaymentProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateCustomerShippingAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same storage rule as the other classes: the reference is kept, and index 0 is used.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateCustomerShippingAddressResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' The result is returned as UpdateCustomerShippingAddressResponseType. A Nothing
                ' element yields Nothing, so callers should still test the returned value.
                Return CType(Me.results(0),UpdateCustomerShippingAddressResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteCustomerProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The delete-profile reply array is stored without inspection.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DeleteCustomerProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' The exception check comes before the index, so a failed call with an empty array
                ' throws the wrapped service error, not IndexOutOfRangeException.
                Return CType(Me.results(0),DeleteCustomerProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteCustomerPaymentProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The user state given here comes back unchanged through UserState, so a caller can
            ' match a completion to the request that started it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DeleteCustomerPaymentProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the payment-profile deletion reply only when Error is Nothing and
                ' Cancelled is False.
                Return CType(Me.results(0),DeleteCustomerPaymentProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteCustomerShippingAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the shipping-address deletion reply for the later cast in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DeleteCustomerShippingAddressResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: with Error Nothing, Cancelled False and results holding one
                ' DeleteCustomerShippingAddressResponseType, this returns that object; with an
                ' Integer there instead, it throws InvalidCastException.
                Return CType(Me.results(0),DeleteCustomerShippingAddressResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateCustomerProfileTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The transaction reply is stored at index 0, like every other operation's reply here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CreateCustomerProfileTransactionResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to CreateCustomerProfileTransactionResponseType only after the base check
                ' confirms that the call completed normally.
                Return CType(Me.results(0),CreateCustomerProfileTransactionResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ValidateCustomerPaymentProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The validation reply is kept untouched until Result asks for it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ValidateCustomerPaymentProfileResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' A validation reply is returned only when the call itself succeeded; a failed
                ' call throws here rather than yielding a reply to inspect.
                Return CType(Me.results(0),ValidateCustomerPaymentProfileResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerProfileIdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the profile-id reply array, whose first element Result reads.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCustomerProfileIdsResponseType
            Get
                Me.RaiseExceptionIfNecessary
                ' Same check-then-cast sequence as every other class. The element must be a
                ' GetCustomerProfileIdsResponseType or Nothing, or the cast fails.
                Return CType(Me.results(0),GetCustomerProfileIdsResponseType)
            End Get
        End Property
    End Class
    
End Namespace
