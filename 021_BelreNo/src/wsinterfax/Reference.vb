' Defines the data shapes exchanged with a fax web service, plus the event-argument types that
' deliver results from its asynchronous calls. The XML-mapped classes are plain property bags.
' XmlSerializer reads and writes their public properties as elements in the service's XML
' namespace. Request types such as QueryForm, QueryCondition and QueryControl go out, and result
' types such as ListPPResult, PPCardTransactions and FaxQueryResult come back holding nested item
' types like PPCardDetails, FaxItemEx and FaxItemEx2. Each CompletedEventArgs class wraps the
' Object array from one asynchronous call and exposes typed views of its slots, throwing first if
' the call failed or was cancelled. Option Strict forces the explicit CType casts those classes
' use when pulling typed values out of the Object array.
Option Strict On
Option Explicit On


Namespace wsinterfax
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class ListPPResult
        
        ''' <summary>
        ''' Result of a listing call: account-level values plus an array of PPCardDetails.
        ''' XmlSerializer maps each public property to a child element with the property's name, in
        ''' declaration order. Renaming a property makes the serializer ignore the old element,
        ''' which leaves the member at its default when reading. Reordering properties changes the
        ''' element order that is written.
        ''' </summary>
        Private validField As Boolean
        
        ''' <summary>
        ''' Integer, Boolean and other value-type members cannot be Nothing. If the element is
        ''' missing from the XML, the field keeps its default (0 here, False for Valid), and a
        ''' reader cannot tell that apart from a real zero or false.
        ''' </summary>
        Private accountIDField As Integer
        
        ''' <summary>
        ''' String members stay Nothing when their element is absent, so code must check
        ''' CurrencyCode, DateFormat and AccountType for Nothing before calling string methods on
        ''' them.
        ''' </summary>
        Private currencyCodeField As String
        
        Private dateFormatField As String
        
        Private accountTypeField As String
        
        ''' <summary>
        ''' Holds the array instance as received or assigned. It is not copied in or out, so changes
        ''' made to elements through one reference are seen through every other.
        ''' </summary>
        Private pPCardsDetailsField() As PPCardDetails
        
        ''' <summary>
        ''' Kept separately from Valid. This class never derives one from the other, so readers
        ''' check each on its own terms, and both read as zero or False if the response omits them.
        ''' </summary>
        Private resultCodeField As Integer
        
        Public Property Valid() As Boolean
            Get
                Return Me.validField
            End Get
            Set
                Me.validField = value
            End Set
        End Property
        
        Public Property AccountID() As Integer
            Get
                Return Me.accountIDField
            End Get
            Set
                Me.accountIDField = value
            End Set
        End Property
        
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        Public Property DateFormat() As String
            Get
                Return Me.dateFormatField
            End Get
            Set
                Me.dateFormatField = value
            End Set
        End Property
        
        Public Property AccountType() As String
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem with IsNullable false writes the array as a wrapper element with one
        ''' PPCardDetails child per entry, and a Nothing entry is skipped instead of being written
        ''' as a nil element. When the wrapper element is absent, the property reads as Nothing, so
        ''' guard before taking Length or looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property PPCardsDetails() As PPCardDetails()
            Get
                Return Me.pPCardsDetailsField
            End Get
            Set
                Me.pPCardsDetailsField = value
            End Set
        End Property
        
        Public Property ResultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class PPCardDetails
        
        ''' <summary>
        ''' One card's amounts, dates and identifiers. Decimal keeps amounts as exact base-10
        ''' values: 10.10 minus 0.05 gives exactly 10.05, with none of the binary rounding Double
        ''' would add.
        ''' </summary>
        Private balanceField As Decimal
        
        Private bonusField As Decimal
        
        ''' <summary>
        ''' Date is a value type, so an unset or missing CloseDate or IssueDate reads as
        ''' Date.MinValue instead of Nothing. Code that treats "no date" specially has to compare
        ''' against that value.
        ''' </summary>
        Private closeDateField As Date
        
        Private currentUsageField As Decimal
        
        Private faceValueField As Decimal
        
        Private issueDateField As Date
        
        Private pPCardIDField As Integer
        
        Private previousChargeField As Decimal
        
        ''' <summary>
        ''' PreviousPPCard holds only an Integer, not a nested PPCardDetails. Any link it represents
        ''' has to be resolved by a separate lookup on a PPCardID.
        ''' </summary>
        Private previousPPCardField As Integer
        
        Private originalBalanceField As Decimal
        
        ''' <summary>
        ''' Each setter stores any Decimal, negatives included. No relation among Balance, Bonus,
        ''' FaceValue, CurrentUsage and OriginalBalance is checked or computed here.
        ''' </summary>
        Public Property Balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property Bonus() As Decimal
            Get
                Return Me.bonusField
            End Get
            Set
                Me.bonusField = value
            End Set
        End Property
        
        Public Property CloseDate() As Date
            Get
                Return Me.closeDateField
            End Get
            Set
                Me.closeDateField = value
            End Set
        End Property
        
        Public Property CurrentUsage() As Decimal
            Get
                Return Me.currentUsageField
            End Get
            Set
                Me.currentUsageField = value
            End Set
        End Property
        
        Public Property FaceValue() As Decimal
            Get
                Return Me.faceValueField
            End Get
            Set
                Me.faceValueField = value
            End Set
        End Property
        
        Public Property IssueDate() As Date
            Get
                Return Me.issueDateField
            End Get
            Set
                Me.issueDateField = value
            End Set
        End Property
        
        Public Property PPCardID() As Integer
            Get
                Return Me.pPCardIDField
            End Get
            Set
                Me.pPCardIDField = value
            End Set
        End Property
        
        Public Property PreviousCharge() As Decimal
            Get
                Return Me.previousChargeField
            End Get
            Set
                Me.previousChargeField = value
            End Set
        End Property
        
        Public Property PreviousPPCard() As Integer
            Get
                Return Me.previousPPCardField
            End Get
            Set
                Me.previousPPCardField = value
            End Set
        End Property
        
        Public Property OriginalBalance() As Decimal
            Get
                Return Me.originalBalanceField
            End Get
            Set
                Me.originalBalanceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class FaxItem
        
        ''' <summary>
        ''' Status record for one fax transaction. FaxItemEx and FaxItemEx2 repeat every member here
        ''' with the same names and types, but they do not inherit from this class. Converting
        ''' between them means copying property by property.
        ''' </summary>
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' All three Date members default to Date.MinValue when their element is absent, so a
        ''' missing PostponeTime or CompletionTime is indistinguishable from one set to that
        ''' minimum.
        ''' </summary>
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private destinationFaxField As String
        
        Private remoteCSIDField As String
        
        ''' <summary>
        ''' Short holds -32768 to 32767. A page count beyond that in the XML makes deserialization
        ''' throw instead of wrapping, and the same range applies to PagesSubmitted.
        ''' </summary>
        Private pagesSentField As Short
        
        ''' <summary>
        ''' Status is a bare Integer with no enum attached. Any value the XML carries is accepted,
        ''' and code comparing it must rely on its own constants.
        ''' </summary>
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property SubmitTime() As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        Public Property PostponeTime() As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        Public Property CompletionTime() As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        Public Property DestinationFax() As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        Public Property RemoteCSID() As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        Public Property PagesSent() As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property PagesSubmitted() As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class StatusCount
        
        ''' <summary>
        ''' Pairs a status value with a count, and FaxQueryResult.Stats carries an array of these.
        ''' Nothing prevents two entries with the same Status. Code building a lookup by Status must
        ''' handle duplicates, for example by summing {Status 0, Count 3} and {Status 0, Count 2} to
        ''' 5.
        ''' </summary>
        Private statusField As Integer
        
        Private countField As Integer
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class FaxItemEx2
        
        ''' <summary>
        ''' Widest per-transaction record: every FaxItemEx member with the same name and type,
        ''' followed by eight more starting at LocaleID. As a separate class rather than a subclass,
        ''' it cannot be passed where FaxItemEx is expected. FaxQueryResult uses this shape, while
        ''' the FaxQuery and FaxStatusEx completions return FaxItemEx arrays.
        ''' </summary>
        Private parentTransactionIDField As Integer
        
        ''' <summary>
        ''' ParentTransactionID and TransactionID are independent Integers. No link between them is
        ''' validated, and both read 0 when their element is missing.
        ''' </summary>
        Private transactionIDField As Integer
        
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private userIDField As String
        
        Private contactField As String
        
        Private jobIDField As String
        
        Private destinationFaxField As String
        
        Private replyEmailField As String
        
        Private remoteCSIDField As String
        
        Private pagesSentField As Short
        
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        Private senderCSIDField As String
        
        Private priorityField As Short
        
        ''' <summary>
        ''' Units and CostPerUnit are stored apart and no total is computed here. If a caller
        ''' multiplies them, Decimal keeps the product exact: 3 units at 0.25 gives 0.75.
        ''' </summary>
        Private unitsField As Decimal
        
        Private costPerUnitField As Decimal
        
        ''' <summary>
        ''' Page layout values travel as free strings, not enums. Whatever text the XML holds is
        ''' accepted, and a misspelled value set by a caller is not caught here.
        ''' </summary>
        Private pageSizeField As String
        
        Private pageOrientationField As String
        
        Private pageResolutionField As String
        
        Private renderingQualityField As String
        
        Private pageHeaderField As String
        
        Private retriesToPerformField As Short
        
        ''' <summary>
        ''' RetriesToPerform and TrialsPerformed are independent Shorts. Nothing keeps the second at
        ''' or below the first, so a derived figure such as 3 - 1 = 2 remaining can come out
        ''' negative.
        ''' </summary>
        Private trialsPerformedField As Short
        
        Private localeIDField As Integer
        
        ''' <summary>
        ''' LocaleID and GMTBias are raw Integers. No culture or time zone object is built from
        ''' them, and no unit is attached, so any conversion is the reader's own.
        ''' </summary>
        Private gMTBiasField As Integer
        
        Private retriesIntervalField As Integer
        
        Private userDataField As String
        
        ''' <summary>
        ''' Held as String rather than Boolean, so code reading it compares text. No conversion and
        ''' no set of accepted values is defined here.
        ''' </summary>
        Private deleteAfterUsageField As String
        
        Private modeField As String
        
        Private numOfTransactionsField As Integer
        
        Private messageIDField As String
        
        Public Property ParentTransactionID() As Integer
            Get
                Return Me.parentTransactionIDField
            End Get
            Set
                Me.parentTransactionIDField = value
            End Set
        End Property
        
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property SubmitTime() As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        Public Property PostponeTime() As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        Public Property CompletionTime() As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        Public Property Contact() As String
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        Public Property JobID() As String
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
            End Set
        End Property
        
        Public Property DestinationFax() As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        Public Property ReplyEmail() As String
            Get
                Return Me.replyEmailField
            End Get
            Set
                Me.replyEmailField = value
            End Set
        End Property
        
        Public Property RemoteCSID() As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        Public Property PagesSent() As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property PagesSubmitted() As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
        
        Public Property SenderCSID() As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property
        
        Public Property Priority() As Short
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        Public Property Units() As Decimal
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        Public Property CostPerUnit() As Decimal
            Get
                Return Me.costPerUnitField
            End Get
            Set
                Me.costPerUnitField = value
            End Set
        End Property
        
        Public Property PageSize() As String
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        Public Property PageOrientation() As String
            Get
                Return Me.pageOrientationField
            End Get
            Set
                Me.pageOrientationField = value
            End Set
        End Property
        
        Public Property PageResolution() As String
            Get
                Return Me.pageResolutionField
            End Get
            Set
                Me.pageResolutionField = value
            End Set
        End Property
        
        Public Property RenderingQuality() As String
            Get
                Return Me.renderingQualityField
            End Get
            Set
                Me.renderingQualityField = value
            End Set
        End Property
        
        Public Property PageHeader() As String
            Get
                Return Me.pageHeaderField
            End Get
            Set
                Me.pageHeaderField = value
            End Set
        End Property
        
        Public Property RetriesToPerform() As Short
            Get
                Return Me.retriesToPerformField
            End Get
            Set
                Me.retriesToPerformField = value
            End Set
        End Property
        
        Public Property TrialsPerformed() As Short
            Get
                Return Me.trialsPerformedField
            End Get
            Set
                Me.trialsPerformedField = value
            End Set
        End Property
        
        Public Property LocaleID() As Integer
            Get
                Return Me.localeIDField
            End Get
            Set
                Me.localeIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the Integer exactly as stored. Adjusting SubmitTime or CompletionTime by this
        ''' value is left entirely to callers.
        ''' </summary>
        Public Property GMTBias() As Integer
            Get
                Return Me.gMTBiasField
            End Get
            Set
                Me.gMTBiasField = value
            End Set
        End Property
        
        Public Property RetriesInterval() As Integer
            Get
                Return Me.retriesIntervalField
            End Get
            Set
                Me.retriesIntervalField = value
            End Set
        End Property
        
        Public Property UserData() As String
            Get
                Return Me.userDataField
            End Get
            Set
                Me.userDataField = value
            End Set
        End Property
        
        Public Property DeleteAfterUsage() As String
            Get
                Return Me.deleteAfterUsageField
            End Get
            Set
                Me.deleteAfterUsageField = value
            End Set
        End Property
        
        Public Property Mode() As String
            Get
                Return Me.modeField
            End Get
            Set
                Me.modeField = value
            End Set
        End Property
        
        Public Property NumOfTransactions() As Integer
            Get
                Return Me.numOfTransactionsField
            End Get
            Set
                Me.numOfTransactionsField = value
            End Set
        End Property
        
        Public Property MessageID() As String
            Get
                Return Me.messageIDField
            End Get
            Set
                Me.messageIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class FaxQueryResult
        
        ''' <summary>
        ''' Response to a query: a result code, optional arrays of items and per-status counts, an
        ''' error text and a total. Either array may be Nothing when its wrapper element is absent.
        ''' QueryControl has ReturnItems and ReturnStats flags whose names match these arrays, but
        ''' this class does not check that a requested array came back.
        ''' </summary>
        Private resultCodeField As Integer
        
        Private faxItemsField() As FaxItemEx2
        
        Private statsField() As StatusCount
        
        ''' <summary>
        ''' Stored exactly as received. No HTML encoding or decoding is applied here, so whatever
        ''' displays it gets the raw markup.
        ''' </summary>
        Private errorsDescriptionHTMLFormatField As String
        
        ''' <summary>
        ''' An Integer separate from FaxItems. Nothing ties it to FaxItems.Length, so code counting
        ''' items actually received must use the array length.
        ''' </summary>
        Private totalTransactionsNumField As Integer
        
        Public Property ResultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a wrapper element with one FaxItemEx2 child per entry, and Nothing entries
        ''' are dropped rather than written as nil elements. The getter hands back the stored array
        ''' itself.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property FaxItems() As FaxItemEx2()
            Get
                Return Me.faxItemsField
            End Get
            Set
                Me.faxItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-items layout as FaxItems, with StatusCount children. Absent in the XML
        ''' means Nothing here, not an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Stats() As StatusCount()
            Get
                Return Me.statsField
            End Get
            Set
                Me.statsField = value
            End Set
        End Property
        
        Public Property ErrorsDescriptionHTMLFormat() As String
            Get
                Return Me.errorsDescriptionHTMLFormatField
            End Get
            Set
                Me.errorsDescriptionHTMLFormatField = value
            End Set
        End Property
        
        Public Property TotalTransactionsNum() As Integer
            Get
                Return Me.totalTransactionsNumField
            End Get
            Set
                Me.totalTransactionsNumField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class QueryControl
        
        ''' <summary>
        ''' Request options sent with a query. The Boolean and Integer members are value types, so
        ''' each is always written to the XML. Leaving NumOfResults unset sends 0, and leaving
        ''' ReturnItems and ReturnStats unset sends False for both. A caller that needs other values
        ''' must set them explicitly.
        ''' </summary>
        Private onlyParentsField As Boolean
        
        Private numOfResultsField As Integer
        
        ''' <summary>
        ''' Neither StartingRecord nor NumOfResults is checked for sign or range, so any Integer set
        ''' is sent. If a caller steps forward by adding NumOfResults to StartingRecord, for example
        ''' 40 + 20 = 60, that arithmetic is its own and can overflow near Integer.MaxValue.
        ''' </summary>
        Private startingRecordField As Integer
        
        ''' <summary>
        ''' Stored and returned unchanged. When never assigned, it holds whatever default its type
        ''' gives, and that default is then sent.
        ''' </summary>
        Private orderByField As OrderByColumnEnum
        
        ''' <summary>
        ''' Reads False until assigned, so a caller relying on a particular direction sets it every
        ''' time instead of trusting the default.
        ''' </summary>
        Private ascOrderDirectionField As Boolean
        
        Private returnItemsField As Boolean
        
        Private returnStatsField As Boolean
        
        Public Property OnlyParents() As Boolean
            Get
                Return Me.onlyParentsField
            End Get
            Set
                Me.onlyParentsField = value
            End Set
        End Property
        
        Public Property NumOfResults() As Integer
            Get
                Return Me.numOfResultsField
            End Get
            Set
                Me.numOfResultsField = value
            End Set
        End Property
        
        Public Property StartingRecord() As Integer
            Get
                Return Me.startingRecordField
            End Get
            Set
                Me.startingRecordField = value
            End Set
        End Property
        
        Public Property OrderBy() As OrderByColumnEnum
            Get
                Return Me.orderByField
            End Get
            Set
                Me.orderByField = value
            End Set
        End Property
        
        Public Property AscOrderDirection() As Boolean
            Get
                Return Me.ascOrderDirectionField
            End Get
            Set
                Me.ascOrderDirectionField = value
            End Set
        End Property
        
        Public Property ReturnItems() As Boolean
            Get
                Return Me.returnItemsField
            End Get
            Set
                Me.returnItemsField = value
            End Set
        End Property
        
        Public Property ReturnStats() As Boolean
            Get
                Return Me.returnStatsField
            End Get
            Set
                Me.returnStatsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class QueryCondition
        
        ''' <summary>
        ''' One filter term: a verb of type SQLOperatorEnum and its operand as text. VerbData is
        ''' always a String, even where QueryForm uses the condition for members like TransactionID
        ''' and Status. Callers therefore turn numbers into text themselves before assigning them.
        ''' </summary>
        Private verbField As SQLOperatorEnum
        
        Private verbDataField As String
        
        Public Property Verb() As SQLOperatorEnum
            Get
                Return Me.verbField
            End Get
            Set
                Me.verbField = value
            End Set
        End Property
        
        Public Property VerbData() As String
            Get
                Return Me.verbDataField
            End Get
            Set
                Me.verbDataField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class QueryForm
        
        ''' <summary>
        ''' Filter criteria for a query. The QueryCondition members are references and XmlSerializer
        ''' leaves them out of the XML when Nothing, so an unset filter is simply not sent.
        ''' DateFrom, DateTo and ShowHiddenTransactions are value types and are always sent,
        ''' defaulting to Date.MinValue and False.
        ''' </summary>
        Private subjectField As QueryCondition
        
        Private faxNumberField As QueryCondition
        
        ''' <summary>
        ''' No check that DateFrom comes before DateTo. The pair is sent exactly as set, including a
        ''' reversed range.
        ''' </summary>
        Private dateFromField As Date
        
        Private dateToField As Date
        
        Private userIDField As QueryCondition
        
        Private replyAddressField As QueryCondition
        
        Private transactionIDField As QueryCondition
        
        Private parentTransactionIDField As QueryCondition
        
        Private statusField As QueryCondition
        
        Private showHiddenTransactionsField As Boolean
        
        ''' <summary>
        ''' Each filter property returns the stored QueryCondition instance. Editing its Verb or
        ''' VerbData afterwards changes what this form sends, and one instance assigned to two
        ''' properties is shared by both.
        ''' </summary>
        Public Property Subject() As QueryCondition
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property FaxNumber() As QueryCondition
            Get
                Return Me.faxNumberField
            End Get
            Set
                Me.faxNumberField = value
            End Set
        End Property
        
        Public Property DateFrom() As Date
            Get
                Return Me.dateFromField
            End Get
            Set
                Me.dateFromField = value
            End Set
        End Property
        
        Public Property DateTo() As Date
            Get
                Return Me.dateToField
            End Get
            Set
                Me.dateToField = value
            End Set
        End Property
        
        Public Property UserID() As QueryCondition
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        Public Property ReplyAddress() As QueryCondition
            Get
                Return Me.replyAddressField
            End Get
            Set
                Me.replyAddressField = value
            End Set
        End Property
        
        Public Property TransactionID() As QueryCondition
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property ParentTransactionID() As QueryCondition
            Get
                Return Me.parentTransactionIDField
            End Get
            Set
                Me.parentTransactionIDField = value
            End Set
        End Property
        
        Public Property Status() As QueryCondition
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property ShowHiddenTransactions() As Boolean
            Get
                Return Me.showHiddenTransactionsField
            End Get
            Set
                Me.showHiddenTransactionsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class PPCardTrasnactionsByteArray
        
        ''' <summary>
        ''' Result that carries transactions as raw bytes alongside a result code. This class only
        ''' holds the bytes and never parses or checks them.
        ''' </summary>
        Private transactionsField() As Byte
        
        Private resultCodeField As Integer
        
        ''' <summary>
        ''' The base64Binary data type makes XmlSerializer write the whole array as one base64 text
        ''' element and decode it back on reading. Every 3 bytes become 4 characters, so 300 bytes
        ''' travel as 400 characters. A missing element leaves Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Transactions() As Byte()
            Get
                Return Me.transactionsField
            End Get
            Set
                Me.transactionsField = value
            End Set
        End Property
        
        Public Property ResultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class FaxItemEx
        
        ''' <summary>
        ''' Per-transaction record returned in PPCardTransactions.Transactions and by the FaxQuery
        ''' and FaxStatusEx completions. It holds every FaxItem member plus sender, cost,
        ''' page-setting and retry fields, and FaxItemEx2 repeats all of them. The three are
        ''' unrelated classes, so keeping a member aligned means changing its name or type in each
        ''' class that repeats it.
        ''' </summary>
        Private parentTransactionIDField As Integer
        
        Private transactionIDField As Integer
        
        Private submitTimeField As Date
        
        Private postponeTimeField As Date
        
        Private completionTimeField As Date
        
        Private userIDField As String
        
        Private contactField As String
        
        Private jobIDField As String
        
        Private destinationFaxField As String
        
        Private replyEmailField As String
        
        Private remoteCSIDField As String
        
        Private pagesSentField As Short
        
        Private statusField As Integer
        
        Private durationField As Integer
        
        Private subjectField As String
        
        Private pagesSubmittedField As Short
        
        Private senderCSIDField As String
        
        ''' <summary>
        ''' Priority is a Short like the page counts and retry fields. An XML value outside -32768
        ''' to 32767 cannot be held and makes deserialization throw.
        ''' </summary>
        Private priorityField As Short
        
        Private unitsField As Decimal
        
        Private costPerUnitField As Decimal
        
        Private pageSizeField As String
        
        Private pageOrientationField As String
        
        Private pageResolutionField As String
        
        Private renderingQualityField As String
        
        Private pageHeaderField As String
        
        Private retriesToPerformField As Short
        
        Private trialsPerformedField As Short
        
        Public Property ParentTransactionID() As Integer
            Get
                Return Me.parentTransactionIDField
            End Get
            Set
                Me.parentTransactionIDField = value
            End Set
        End Property
        
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property SubmitTime() As Date
            Get
                Return Me.submitTimeField
            End Get
            Set
                Me.submitTimeField = value
            End Set
        End Property
        
        Public Property PostponeTime() As Date
            Get
                Return Me.postponeTimeField
            End Get
            Set
                Me.postponeTimeField = value
            End Set
        End Property
        
        Public Property CompletionTime() As Date
            Get
                Return Me.completionTimeField
            End Get
            Set
                Me.completionTimeField = value
            End Set
        End Property
        
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        Public Property Contact() As String
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        Public Property JobID() As String
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
            End Set
        End Property
        
        Public Property DestinationFax() As String
            Get
                Return Me.destinationFaxField
            End Get
            Set
                Me.destinationFaxField = value
            End Set
        End Property
        
        Public Property ReplyEmail() As String
            Get
                Return Me.replyEmailField
            End Get
            Set
                Me.replyEmailField = value
            End Set
        End Property
        
        Public Property RemoteCSID() As String
            Get
                Return Me.remoteCSIDField
            End Get
            Set
                Me.remoteCSIDField = value
            End Set
        End Property
        
        Public Property PagesSent() As Short
            Get
                Return Me.pagesSentField
            End Get
            Set
                Me.pagesSentField = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property PagesSubmitted() As Short
            Get
                Return Me.pagesSubmittedField
            End Get
            Set
                Me.pagesSubmittedField = value
            End Set
        End Property
        
        Public Property SenderCSID() As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property
        
        Public Property Priority() As Short
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        Public Property Units() As Decimal
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        Public Property CostPerUnit() As Decimal
            Get
                Return Me.costPerUnitField
            End Get
            Set
                Me.costPerUnitField = value
            End Set
        End Property
        
        Public Property PageSize() As String
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        Public Property PageOrientation() As String
            Get
                Return Me.pageOrientationField
            End Get
            Set
                Me.pageOrientationField = value
            End Set
        End Property
        
        Public Property PageResolution() As String
            Get
                Return Me.pageResolutionField
            End Get
            Set
                Me.pageResolutionField = value
            End Set
        End Property
        
        Public Property RenderingQuality() As String
            Get
                Return Me.renderingQualityField
            End Get
            Set
                Me.renderingQualityField = value
            End Set
        End Property
        
        Public Property PageHeader() As String
            Get
                Return Me.pageHeaderField
            End Get
            Set
                Me.pageHeaderField = value
            End Set
        End Property
        
        Public Property RetriesToPerform() As Short
            Get
                Return Me.retriesToPerformField
            End Get
            Set
                Me.retriesToPerformField = value
            End Set
        End Property
        
        Public Property TrialsPerformed() As Short
            Get
                Return Me.trialsPerformedField
            End Get
            Set
                Me.trialsPerformedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class PPCardTransactions
        
        ''' <summary>
        ''' Card transactions plus totals and the card's currency. FirstResult, NumOfResults and
        ''' TotalNumOfTransactions are plain Integers never compared with Transactions.Length. If
        ''' NumOfResults says 10 and the array holds 7, a loop to 10 throws IndexOutOfRangeException
        ''' at index 7.
        ''' </summary>
        Private transactionsField() As FaxItemEx
        
        Private totalNumOfTransactionsField As Integer
        
        Private currencyField As String
        
        Private firstResultField As Integer
        
        Private numOfResultsField As Integer
        
        Private resultCodeField As Integer
        
        ''' <summary>
        ''' Decimal, like the PPCardDetails amounts, and independent of them. Nothing here checks it
        ''' against any card's Balance.
        ''' </summary>
        Private lastBalanceField As Decimal
        
        ''' <summary>
        ''' Wrapper element with one FaxItemEx child per entry, and Nothing entries are omitted on
        ''' writing. The property is Nothing when the wrapper is missing, so check it before reading
        ''' Length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Transactions() As FaxItemEx()
            Get
                Return Me.transactionsField
            End Get
            Set
                Me.transactionsField = value
            End Set
        End Property
        
        Public Property TotalNumOfTransactions() As Integer
            Get
                Return Me.totalNumOfTransactionsField
            End Get
            Set
                Me.totalNumOfTransactionsField = value
            End Set
        End Property
        
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property FirstResult() As Integer
            Get
                Return Me.firstResultField
            End Get
            Set
                Me.firstResultField = value
            End Set
        End Property
        
        Public Property NumOfResults() As Integer
            Get
                Return Me.numOfResultsField
            End Get
            Set
                Me.numOfResultsField = value
            End Set
        End Property
        
        Public Property ResultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        Public Property LastBalance() As Decimal
            Get
                Return Me.lastBalanceField
            End Get
            Set
                Me.lastBalanceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interfax.cc")>  _
    Partial Public Class PPCardResult
        
        ''' <summary>
        ''' Single-card result. Details is Nothing when its element is absent, so check it before
        ''' reading members, whatever ResultCode holds.
        ''' </summary>
        Private detailsField As PPCardDetails
        
        Private resultCodeField As Integer
        
        Public Property Details() As PPCardDetails
            Get
                Return Me.detailsField
            End Get
            Set
                Me.detailsField = value
            End Set
        End Property
        
        Public Property ResultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListPPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values of one finished asynchronous call, in slot order. Assigning the array keeps a
        ''' reference, not a copy, so later writes to that array by its creator show through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create one. The exception, cancelled flag
        ''' and user state go to AsyncCompletedEventArgs, which reports them through Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ListPPResult
            Get
                ' Throws before the array is touched. A failed call raises
                ' TargetInvocationException wrapping Error, and a cancelled call raises
                ' InvalidOperationException. A handler should check Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 carries the return value. CType to a class does not convert: Nothing
                ' passes through as Nothing, and an object of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),ListPPResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPPCardDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the listing completion, with slot 0 expected to hold a
        ''' PPCardResult.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PPCardResult
            Get
                Me.RaiseExceptionIfNecessary
                ' A completion with no exception can still yield Nothing or a PPCardResult with
                ' Details unset, so the caller checks both after this cast.
                Return CType(Me.results(0),PPCardResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPPCardTransactionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot layout again, with slot 0 expected to hold PPCardTransactions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PPCardTransactions
            Get
                Me.RaiseExceptionIfNecessary
                ' The guard runs on every read of Result, so reading it twice after a failure
                ' throws twice instead of caching anything.
                Return CType(Me.results(0),PPCardTransactions)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPPCardTransactionsAsByteArrayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Wraps the result of the byte-array form of the transaction call, with its one value in
        ''' slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PPCardTrasnactionsByteArray
            Get
                Me.RaiseExceptionIfNecessary
                ' Only the container is cast here. The bytes inside Transactions stay undecoded
                ' until a caller interprets them.
                Return CType(Me.results(0),PPCardTrasnactionsByteArray)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxStatusExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Uses four slots: the item array first, then three Integers read by TotalCount, ListSize
        ''' and ResultCode. The constructor never checks the length. An array shorter than four
        ''' makes only the properties that read missing slots throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FaxItemEx()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array object from slot 0 itself, so changes made through it are seen
                ' by every later read of Result.
                Return CType(Me.results(0),FaxItemEx())
            End Get
        End Property
        
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Integer uses VB conversion rules. It unboxes an Integer,
                ' turns Nothing into 0 and parses convertible values such as numeric strings. So
                ' {items, 120, 20, 0} gives TotalCount 120, and a Nothing slot reads as 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2, guarded the same way, so ListSize also throws after a failed or
                ' cancelled call instead of returning a stale number.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 here. Slot positions are fixed per call type, so ResultCode is not in the
                ' same slot in every completion class.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxQuery2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot layout holding the FaxQueryResult, whose own ResultCode, FaxItems and Stats
        ''' carry the detail.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FaxQueryResult
            Get
                Me.RaiseExceptionIfNecessary
                ' After a successful completion this can still be Nothing if slot 0 was Nothing.
                ' Guard before reading FaxItems or Stats.
                Return CType(Me.results(0),FaxQueryResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxQueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Uses two slots: the item array in slot 0 and ResultCode in slot 1, unlike the four-slot
        ''' status completions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FaxItemEx()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FaxItemEx())
            End Get
        End Property
        
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads slot 1. A two-slot array suffices here, and a one-slot array would throw
                ' IndexOutOfRangeException only on this property.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same four-slot layout as the FaxStatusEx completion, but slot 0 must hold a FaxItem
        ''' array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FaxItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' FaxItem and FaxItemEx arrays are unrelated types, so a FaxItemEx array in slot 0
                ' makes this cast throw InvalidCastException instead of converting.
                Return CType(Me.results(0),FaxItem())
            End Get
        End Property
        
        Public ReadOnly Property TotalCount() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1, converted by the same VB rules as in the extended status class: a
                ' Nothing slot reads as 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ListSize() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ResultCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 holds ResultCode, matching the layout of the extended status completion.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class
    
End Namespace
