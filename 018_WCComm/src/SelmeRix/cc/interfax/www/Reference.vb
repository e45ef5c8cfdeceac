' Defines the XML-serializable fax job records exchanged with a SOAP fax web service and the
' event-argument types that deliver the results of its asynchronous calls. FaxItemEx and FaxItem
' are plain property bags: XmlSerializer fills them through their public setters, mapped into the
' namespace given in each XmlType attribute, and callers read the values back without any checking
' in between. Each CompletedEventArgs class receives the raw result array together with the error
' and cancellation state when it is built. Its read-only properties first let the base class throw
' if the call failed or was cancelled, then convert one slot of that array to a typed value.
' Option Strict Off lets those conversions from Object run as late-bound Visual Basic conversions
' rather than strict casts.
Option Strict Off
Option Explicit On

Imports WC_Comm
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace cc.interfax.www
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Public Class FaxItemEx
        
        ''' <summary>
        ''' FaxItemEx holds one fax transaction record with job identity, timing, sender and
        ''' recipient details, page layout, cost and retry counters. Each private field backs
        ''' exactly one public property, and none of the properties validate input, so whatever the
        ''' serializer or a caller supplies is stored as given. Fields that are never assigned read
        ''' as zero for Integer, Short and Decimal, Date.MinValue for Date, and Nothing for String.
        ''' </summary>
        Private parentTransactionIDField As Integer
        
        ''' <summary>
        ''' ParentTransactionID and TransactionID are independent Integers; nothing in this class
        ''' links one record to another, so any parent-child grouping has to be built by the code
        ''' that reads these values.
        ''' </summary>
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' An unset Date reads as Date.MinValue, so subtracting SubmitTime from CompletionTime on a
        ''' record whose submit time was never filled yields a span of roughly two thousand years
        ''' rather than an error; test for Date.MinValue before doing arithmetic.
        ''' </summary>
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private userIDField As String
        
        Private contactField As String
        
        Private jobIDField As String
        
        Private destinationFaxField As String
        
        Private replyEmailField As String
        
        Private remoteCSIDField As String
        
        ''' <summary>
        ''' The Short counters (pages sent and submitted, priority, retries, trials) range from
        ''' -32768 to 32767. Because Option Strict is off, assigning an Integer such as 40000
        ''' compiles, but the checked narrowing throws OverflowException at run time.
        ''' </summary>
        Private pagesSentField As Short
        
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        Private senderCSIDField As String
        
        Private priorityField As Short
        
        ''' <summary>
        ''' Units and CostPerUnit are Decimal, so a charge computed as Units * CostPerUnit keeps
        ''' exact base-ten digits. For example, 3 units at 0.15 gives exactly 0.45, whereas Double
        ''' arithmetic would give 0.44999999999999996.
        ''' </summary>
        Private unitsField As Decimal
        
        Private costPerUnitField As Decimal
        
        ''' <summary>
        ''' The page size, orientation, resolution, rendering quality and header settings are free
        ''' text with no enumeration behind them. Comparisons must therefore match the exact
        ''' spelling and casing that the service sends.
        ''' </summary>
        Private pageSizeField As String
        
        Private pageOrientationField As String
        
        Private pageResolutionField As String
        
        Private renderingQualityField As String
        
        Private pageHeaderField As String
        
        Private retriesToPerformField As Short
        
        Private trialsPerformedField As Short
        
        '''<remarks/>
        Public Property ParentTransactionID As Integer
            Get
                ' Every getter in this class returns its backing field directly, with no
                ' computation or defaulting.
                Return Me.parentTransactionIDField
            End Get
            Set
                ' Every setter replaces the stored value outright, with no range check and no
                ' change notification, so a bad value surfaces only where it is later used.
                Me.parentTransactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionID As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubmitTime As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostponeTime As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompletionTime As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contact As String
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JobID As String
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationFax As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReplyEmail As String
            Get
                Return Me.replyEmailField
            End Get
            Set
                Me.replyEmailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemoteCSID As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSent As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status As Integer
            Get
                ' Status is kept as a raw Integer code; this class attaches no meaning to its
                ' values, so any interpretation lives with the caller.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Duration As Integer
            Get
                ' Duration is a bare Integer with no unit stated here; do not mix it with the
                ' Date-based times without confirming the unit it uses.
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subject As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSubmitted As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SenderCSID As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Priority As Short
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Units As Decimal
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CostPerUnit As Decimal
            Get
                Return Me.costPerUnitField
            End Get
            Set
                Me.costPerUnitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageSize As String
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageOrientation As String
            Get
                Return Me.pageOrientationField
            End Get
            Set
                Me.pageOrientationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageResolution As String
            Get
                Return Me.pageResolutionField
            End Get
            Set
                Me.pageResolutionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RenderingQuality As String
            Get
                Return Me.renderingQualityField
            End Get
            Set
                Me.renderingQualityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageHeader As String
            Get
                Return Me.pageHeaderField
            End Get
            Set
                Me.pageHeaderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RetriesToPerform As Short
            Get
                ' RetriesToPerform and TrialsPerformed are stored independently; nothing keeps
                ' TrialsPerformed at or below RetriesToPerform, and either can be negative.
                Return Me.retriesToPerformField
            End Get
            Set
                Me.retriesToPerformField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TrialsPerformed As Short
            Get
                Return Me.trialsPerformedField
            End Get
            Set
                Me.trialsPerformedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Public Class FaxItem
        
        ''' <summary>
        ''' FaxItem carries a subset of FaxItemEx's fields, with the same names and types. The two
        ''' classes share no base type or interface, so converting one into the other means copying
        ''' property by property.
        ''' </summary>
        Private transactionIDField As Integer
        
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private destinationFaxField As String
        
        Private remoteCSIDField As String
        
        ''' <summary>
        ''' As in FaxItemEx, the Short page counters throw OverflowException when assigned a wider
        ''' value outside -32768 to 32767.
        ''' </summary>
        Private pagesSentField As Short
        
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        '''<remarks/>
        Public Property TransactionID As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubmitTime As Date
            Get
                ' An unset SubmitTime, PostponeTime or CompletionTime reads as Date.MinValue,
                ' exactly as in FaxItemEx.
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostponeTime As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompletionTime As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationFax As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemoteCSID As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSent As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status As Integer
            Get
                ' Status here is the same raw Integer code as in FaxItemEx, with no interpretation
                ' applied.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Duration As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subject As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSubmitted As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendCharFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the call's return value. This array reference is kept exactly as passed in,
        ''' not copied, so later changes to that array by its creator show through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build these objects. The
        ''' exception and cancelled flag go to AsyncCompletedEventArgs, which exposes them as Error
        ''' and Cancelled, and userState as UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' RaiseExceptionIfNecessary runs before the array is touched. It throws a
                ' TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled, so check Error and Cancelled
                ' first to avoid these exceptions.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict off, this CType from Object runs a late-bound conversion
                ' rather than a strict unbox. A boxed Integer or a numeric string such as "12"
                ' converts to a Long, Nothing becomes 0, and a non-numeric value throws
                ' InvalidCastException.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendfaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' SendfaxCompletedEventArgs has the same shape as SendCharFaxCompletedEventArgs: one
        ''' result slot holding a Long, with the array reference kept as given.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' Accessing Result after a failed or cancelled call throws here instead of
                ' returning a default value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendfaxExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' SendfaxExCompletedEventArgs follows the same single-slot Long pattern; only the
        ''' operation it reports differs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' The error check repeats on every read of Result, so each access throws again
                ' while Error is set.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendfaxEx_2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' SendfaxEx_2CompletedEventArgs again carries a single Long in slot 0 of the results
        ''' array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' The same late-bound conversion to Long applies here: Nothing yields 0 and
                ' non-numeric content throws InvalidCastException.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FaxStatusExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This array holds four slots in a fixed order: the FaxItemEx list, then TotalCount,
        ''' ListSize and ResultCode. An array shorter than four elements makes the later getters
        ''' throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FaxItemEx()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting Nothing to an array type yields Nothing, so an absent list arrives as
                ' Nothing rather than a zero-length array; test for Nothing before looping. The
                ' returned array is the same instance stored here.
                Return CType(Me.results(0),FaxItemEx())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' TotalCount, ListSize and ResultCode each repeat the error check independently
                ' and read slots 1, 2 and 3 respectively; with Option Strict off, a Nothing slot
                ' converts to 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' FaxStatusCompletedEventArgs mirrors FaxStatusExCompletedEventArgs slot for slot, but
        ''' slot 0 holds FaxItem records instead of FaxItemEx.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FaxItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' A slot holding any other type, including a FaxItemEx array, throws
                ' InvalidCastException here, because arrays of unrelated element types do not
                ' convert to each other.
                Return CType(Me.results(0),FaxItem())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slots 1 to 3 use the same order as in the extended status results: total count,
                ' list size, result code.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FaxStatusXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' FaxStatusXMLCompletedEventArgs keeps the four-slot order, but slot 0 carries the status
        ''' list as a single String instead of typed records.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict off, CType to String converts non-string content; for
                ' example, a boxed 5 becomes "5". Nothing stays Nothing, so test for Nothing
                ' before parsing the text.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' TotalCount reads slot 1, exactly as in the other status results, after the same
                ' error check.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFaxImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Here slot 0 holds the Long result and slot 1 the fax image bytes, so the array must have
        ''' at least two elements.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Result converts through the same late-bound Long conversion as the send
                ' operations, after the error check.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Image() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Image returns the stored Byte array itself, not a copy, so a caller that
                ' modifies it also changes what later reads of Image return. A Nothing slot yields
                ' Nothing.
                Return CType(Me.results(1),Byte())
            End Get
        End Property
    End Class
    
End Namespace
