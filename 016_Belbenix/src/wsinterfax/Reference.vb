' Defines two XML-serializable fax record types and the completion argument types that deliver the
' outcomes of asynchronous fax service calls. The record classes only hold values: each public
' read/write property maps to an XML element in the type's namespace, so XmlSerializer fills them
' from responses. Each completion class keeps the raw results array it was constructed with. Each
' of its typed properties first calls RaiseExceptionIfNecessary and then casts one fixed index. In
' these arrays the operation's return value sits at index 0 and any further output values follow
' in response order, so an index must not change unless the response layout changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsinterfax
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class FaxItemEx
        
        ''' <summary>
        ''' FaxItemEx holds this field alongside TransactionID; FaxItem has only TransactionID, so
        ''' code that needs this value must work with the Ex type.
        ''' </summary>
        Private parentTransactionIDField As Integer
        
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' The three Date fields are value types. When a response omits one of these elements it
        ''' keeps DateTime.MinValue rather than Nothing, so a missing time and the minimum date look
        ''' the same to callers.
        ''' </summary>
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        ''' <summary>
        ''' String fields stay Nothing when their element is absent from the response, so callers
        ''' should check before use.
        ''' </summary>
        Private userIDField As String
        
        Private contactField As String
        
        Private jobIDField As String
        
        Private destinationFaxField As String
        
        Private replyEmailField As String
        
        Private remoteCSIDField As String
        
        ''' <summary>
        ''' Page counts are Short and so top out at 32767. A larger number in the XML makes
        ''' deserialization fail instead of wrapping around.
        ''' </summary>
        Private pagesSentField As Short
        
        ''' <summary>
        ''' Status is stored exactly as received; this class gives the code no meaning and does no
        ''' validation.
        ''' </summary>
        Private statusField As Integer
        
        ''' <summary>
        ''' Duration is kept as a plain Integer with no unit conversion or range check.
        ''' </summary>
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        Private senderCSIDField As String
        
        Private priorityField As Short
        
        ''' <summary>
        ''' Decimal keeps the exact decimal digits of the XML value, so multiplying Units by
        ''' CostPerUnit in Decimal has no binary rounding. For example, 3 units at 0.1 each give
        ''' exactly 0.3.
        ''' </summary>
        Private unitsField As Decimal
        
        Private costPerUnitField As Decimal
        
        ''' <summary>
        ''' Page size, orientation, resolution, rendering quality and header are free-form strings;
        ''' nothing here limits them to a fixed set of values.
        ''' </summary>
        Private pageSizeField As String
        
        Private pageOrientationField As String
        
        Private pageResolutionField As String
        
        Private renderingQualityField As String
        
        Private pageHeaderField As String
        
        ''' <summary>
        ''' The two Short counters are not checked against each other here, so TrialsPerformed may
        ''' exceed RetriesToPerform without any error.
        ''' </summary>
        Private retriesToPerformField As Short
        
        Private trialsPerformedField As Short
        
        '''<remarks/>
        Public Property ParentTransactionID() As Integer
            Get
                ' Each getter and setter copies the value straight to or from its field with no
                ' checks. XmlSerializer needs this public read/write pair to read and write the
                ' element, so removing the setter would drop the value from deserialization.
                Return Me.parentTransactionIDField
            End Get
            Set
                Me.parentTransactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubmitTime() As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostponeTime() As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompletionTime() As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID() As String
            Get
                ' A plain pass-through like the others; UserID is accepted whether it is Nothing,
                ' empty or any other string.
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contact() As String
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JobID() As String
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationFax() As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReplyEmail() As String
            Get
                Return Me.replyEmailField
            End Get
            Set
                Me.replyEmailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemoteCSID() As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSent() As Short
            Get
                ' PagesSent and PagesSubmitted are independent values; no rule here ties one to
                ' the other.
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSubmitted() As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SenderCSID() As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Priority() As Short
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Units() As Decimal
            Get
                ' Units may be zero or negative; the setter stores whatever it is given.
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CostPerUnit() As Decimal
            Get
                Return Me.costPerUnitField
            End Get
            Set
                Me.costPerUnitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageSize() As String
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageOrientation() As String
            Get
                Return Me.pageOrientationField
            End Get
            Set
                Me.pageOrientationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageResolution() As String
            Get
                Return Me.pageResolutionField
            End Get
            Set
                Me.pageResolutionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RenderingQuality() As String
            Get
                Return Me.renderingQualityField
            End Get
            Set
                Me.renderingQualityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageHeader() As String
            Get
                Return Me.pageHeaderField
            End Get
            Set
                Me.pageHeaderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RetriesToPerform() As Short
            Get
                ' Like every property of this class, it runs no validation, so the object holds
                ' whatever the response or the caller supplied.
                Return Me.retriesToPerformField
            End Get
            Set
                Me.retriesToPerformField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TrialsPerformed() As Short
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
    Partial Public Class FaxItem
        
        ''' <summary>
        ''' FaxItem repeats a subset of the FaxItemEx fields with the same names and types. It is a
        ''' separate class rather than a base class, so converting between the two means copying
        ''' member by member.
        ''' </summary>
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' As in FaxItemEx, a missing time element leaves DateTime.MinValue in this field.
        ''' </summary>
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private destinationFaxField As String
        
        Private remoteCSIDField As String
        
        ''' <summary>
        ''' Short counter with the same 32767 ceiling as in FaxItemEx.
        ''' </summary>
        Private pagesSentField As Short
        
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        '''<remarks/>
        Public Property TransactionID() As Integer
            Get
                ' Plain pass-through properties; XmlSerializer uses each public getter and setter
                ' pair to map the element with the same name.
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubmitTime() As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostponeTime() As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompletionTime() As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationFax() As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemoteCSID() As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSent() As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagesSubmitted() As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                ' Last member of the record; serialized like the rest, with no checks.
                Me.pagesSubmittedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendCharFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values of the send call; the single return value sits at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds the args, passing on the results, error,
        ''' cancellation flag and user state from the completed call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' Throws before touching the array if the call failed or was cancelled, so a
                ' failed call never reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType converts the boxed value at run time; a Nothing
                ' entry becomes 0 rather than throwing.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendfaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Same layout as SendCharFaxCompletedEventArgs: a Long return value at index 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendfaxExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Same single Long at index 0; the error check above must run first.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendfaxEx_2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Same layout as the other send results, a Long at index 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReSendFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' ReSendFax also returns one Long at index 0, read only after the error check.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxStatusExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds four values in response order: the FaxItemEx array, then three Integers.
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
                ' Index 0 is the record array. TotalCount, ListSize and ResultCode read indexes 1,
                ' 2 and 3, so a results array of {items, 120, 20, 0} gives TotalCount 120,
                ' ListSize 20 and ResultCode 0.
                Return CType(Me.results(0),FaxItemEx())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Each property repeats the error check, so reading any one of them after a
                ' failure throws.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ListSize is a separate response value at index 2; it is not computed from the
                ' array's length.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ResultCode is last in this layout, at index 3.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxQueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only two values here, unlike the four in FaxStatusExCompletedEventArgs.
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
                ' The FaxItemEx array at index 0 uses the same record type as FaxStatusEx.
                Return CType(Me.results(0),FaxItemEx())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ResultCode sits at index 1 in this layout, not at index 3, so code shared with
                ' the status args must not assume one index.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same four-value layout as FaxStatusEx, but the array holds FaxItem records.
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
                ' Cast to FaxItem(); code expecting FaxItemEx records must use the Ex operation,
                ' because this array cannot be cast to FaxItemEx().
                Return CType(Me.results(0),FaxItem())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' TotalCount at index 1, as in the other status layouts.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ListSize at index 2, taken from the response rather than from the array length.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ResultCode at index 3.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxStatusXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same four-value layout, with the first value returned as a String instead of an array of
        ''' records.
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
                ' Result is the string as returned by the service; nothing here parses it as XML.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Indexes 1 to 3 match the other status layouts, so TotalCount is at 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ListSize at index 2.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' ResultCode at index 3.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFaxImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two values: a Long return code at index 0 and the image bytes at index 1.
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
                ' The Long return value is read from index 0; a Nothing entry becomes 0 under
                ' Option Strict Off.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Image() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The byte array is returned as the same array object held in results, so changes
                ' made to it show up in later reads.
                Return CType(Me.results(1),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSupportedFileTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One String value at index 0.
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
                ' Returned exactly as received; nothing here splits or parses the string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsSupportedFileTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One Boolean value at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing entry into False here, so a missing value reads the same
                ' as a negative answer.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class HideFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One Integer value at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The Integer return value is passed on without being interpreted.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class StartFileUploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two values: an Integer return value at index 0 and a session string at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The Integer return value comes from index 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SessionID() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' SessionID at index 1 is read only after the same error check as Result.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadFileChunkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One Integer value at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The Integer return value, read after the error check.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelFileUploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One Integer value at index 0, same shape as UploadFileChunk.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading this after a cancelled call throws InvalidOperationException instead of
                ' returning a value.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
