' Defines the XML-serializable data shapes exchanged with a SOAP web service, plus the
' event-argument classes that carry the results of its asynchronous calls back to callers. The
' data classes are plain property bags. XmlSerializer writes and reads each public property as an
' element in the XML namespace given by XmlType. Each optional value-typed property has an
' XmlIgnore'd partner named with a Specified suffix, which decides whether the element is written
' and reports whether it arrived. Each completion class stores an object array alongside the base
' class's error, cancel flag and user state. Its Result property first rethrows any failure or
' cancellation, then casts element 0 of that array to the operation's return type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ETWebService
    
    ''' <summary>
    ''' Carries the settings and outcome of one extended import as properties that XmlSerializer
    ''' maps to elements. Reference-typed members (strings and arrays) are left out of the XML when
    ''' they are Nothing. Each optional value-typed member is written only while its Specified
    ''' partner is True. Because the class inherits ETWSObject, an instance can be stored in an
    ''' ETWSResponse's Items array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class ExtendedImport
        Inherits ETWSObject
        
        Private listNameField As String
        
        Private subscriberFileNameField As String
        
        Private associationFileNameField As String
        
        ''' <summary>
        ''' Nothing here means the element is absent from the XML, whereas an empty array is written
        ''' as an empty wrapper element with no children.
        ''' </summary>
        Private createdListsField() As ImportedLists
        
        Private emailAddressField As String
        
        Private fileTypeField As ImportFileType
        
        ''' <summary>
        ''' Starts False, so a new instance leaves FileType out of the XML even though fileTypeField
        ''' holds the enum's zero value. Set FileTypeSpecified to True to send the value. After
        ''' deserialization, read it to learn whether the element was present.
        ''' </summary>
        Private fileTypeFieldSpecified As Boolean
        
        Private importTypeField As ExtendedImportType
        
        ''' <summary>
        ''' Pairs with importTypeField exactly as fileTypeFieldSpecified pairs with fileTypeField.
        ''' </summary>
        Private importTypeFieldSpecified As Boolean
        
        Private subscriberColumnHeadingsField As Boolean
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so this flag is the only way to tell "not sent" from False.
        ''' With the flag False the element is omitted and the receiver never sees an explicit
        ''' False.
        ''' </summary>
        Private subscriberColumnHeadingsFieldSpecified As Boolean
        
        Private associationColumnHeadingsField As Boolean
        
        Private associationColumnHeadingsFieldSpecified As Boolean
        
        ''' <summary>
        ''' No XmlArrayItem attribute is applied to this member, so entries use the serializer's
        ''' default item naming for strings. Entries keep the order in which they are stored.
        ''' </summary>
        Private fieldMappingsField() As String
        
        Private autosortDomainsField() As String
        
        Private updateModeField As UpdateMode
        
        Private updateModeFieldSpecified As Boolean
        
        Private encryptFormatField As EncryptFormat
        
        Private encryptFormatFieldSpecified As Boolean
        
        Private runSyncField As Boolean
        
        Private runSyncFieldSpecified As Boolean
        
        ''' <summary>
        ''' Zero until set. It is paired with importIDFieldSpecified so that a real ID of 0 can be
        ''' told apart from an ID that was never present.
        ''' </summary>
        Private importIDField As Integer
        
        Private importIDFieldSpecified As Boolean
        
        Private importStatusField As AsyncStatus
        
        Private importStatusFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified partner, so this value is always serialized, as False when never
        ''' assigned.
        ''' </summary>
        Private importFilesZippedField As Boolean
        
        Public Property ListName() As String
            Get
                Return Me.listNameField
            End Get
            Set
                Me.listNameField = value
            End Set
        End Property
        
        Public Property SubscriberFileName() As String
            Get
                Return Me.subscriberFileNameField
            End Get
            Set
                Me.subscriberFileNameField = value
            End Set
        End Property
        
        Public Property AssociationFileName() As String
            Get
                Return Me.associationFileNameField
            End Get
            Set
                Me.associationFileNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable false makes a Nothing entry inside the array be skipped on write instead of
        ''' being emitted as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CreatedLists() As ImportedLists()
            Get
                Return Me.createdListsField
            End Get
            Set
                Me.createdListsField = value
            End Set
        End Property
        
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        Public Property FileType() As ImportFileType
            Get
                Return Me.fileTypeField
            End Get
            Set
                ' The setter only stores the value and leaves FileTypeSpecified untouched, so
                ' callers must set both. For example, assigning a file type while the flag stays
                ' False still sends no FileType element.
                Me.fileTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. XmlSerializer pairs it with FileType
        ''' purely by the name FileType plus Specified, so renaming either member breaks the
        ''' pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FileTypeSpecified() As Boolean
            Get
                Return Me.fileTypeFieldSpecified
            End Get
            Set
                Me.fileTypeFieldSpecified = value
            End Set
        End Property
        
        Public Property ImportType() As ExtendedImportType
            Get
                Return Me.importTypeField
            End Get
            Set
                Me.importTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False omits ImportType on write. After a read, this flag tells whether the element was
        ''' present in the incoming XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportTypeSpecified() As Boolean
            Get
                Return Me.importTypeFieldSpecified
            End Get
            Set
                Me.importTypeFieldSpecified = value
            End Set
        End Property
        
        Public Property SubscriberColumnHeadings() As Boolean
            Get
                Return Me.subscriberColumnHeadingsField
            End Get
            Set
                Me.subscriberColumnHeadingsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for a SubscriberColumnHeadings value of False to reach the XML at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubscriberColumnHeadingsSpecified() As Boolean
            Get
                Return Me.subscriberColumnHeadingsFieldSpecified
            End Get
            Set
                Me.subscriberColumnHeadingsFieldSpecified = value
            End Set
        End Property
        
        Public Property AssociationColumnHeadings() As Boolean
            Get
                Return Me.associationColumnHeadingsField
            End Get
            Set
                Me.associationColumnHeadingsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls AssociationColumnHeadings on its own; setting SubscriberColumnHeadingsSpecified
        ''' has no effect on it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AssociationColumnHeadingsSpecified() As Boolean
            Get
                Return Me.associationColumnHeadingsFieldSpecified
            End Get
            Set
                Me.associationColumnHeadingsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array reference itself, so changing an element of the returned array
        ''' changes this object's data without calling the setter.
        ''' </summary>
        Public Property FieldMappings() As String()
            Get
                Return Me.fieldMappingsField
            End Get
            Set
                Me.fieldMappingsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same null rule as the other arrays: Nothing drops the element entirely, and
        ''' an empty array writes an empty one.
        ''' </summary>
        Public Property AutosortDomains() As String()
            Get
                Return Me.autosortDomainsField
            End Get
            Set
                Me.autosortDomainsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only while UpdateModeSpecified is True. Otherwise the receiver gets no update mode
        ''' at all, rather than the enum's zero value.
        ''' </summary>
        Public Property UpdateMode() As UpdateMode
            Get
                Return Me.updateModeField
            End Get
            Set
                Me.updateModeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpdateModeSpecified() As Boolean
            Get
                Return Me.updateModeFieldSpecified
            End Get
            Set
                Me.updateModeFieldSpecified = value
            End Set
        End Property
        
        Public Property EncryptFormat() As EncryptFormat
            Get
                Return Me.encryptFormatField
            End Get
            Set
                Me.encryptFormatField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Needed because EncryptFormat is an enum, whose zero default would otherwise be
        ''' indistinguishable from a deliberate choice.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EncryptFormatSpecified() As Boolean
            Get
                Return Me.encryptFormatFieldSpecified
            End Get
            Set
                Me.encryptFormatFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other Boolean options here, False is transmitted only when RunSyncSpecified is
        ''' also True.
        ''' </summary>
        Public Property RunSync() As Boolean
            Get
                Return Me.runSyncField
            End Get
            Set
                Me.runSyncField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RunSyncSpecified() As Boolean
            Get
                Return Me.runSyncFieldSpecified
            End Get
            Set
                Me.runSyncFieldSpecified = value
            End Set
        End Property
        
        Public Property ImportID() As Integer
            Get
                Return Me.importIDField
            End Get
            Set
                Me.importIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Deserialization sets this to True when an ImportID element is read; check it before
        ''' treating ImportID as meaningful.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportIDSpecified() As Boolean
            Get
                Return Me.importIDFieldSpecified
            End Get
            Set
                Me.importIDFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A default-constructed instance reports the enum's zero value here. Read
        ''' ImportStatusSpecified first, which deserialization sets to True when the element is
        ''' present.
        ''' </summary>
        Public Property ImportStatus() As AsyncStatus
            Get
                Return Me.importStatusField
            End Get
            Set
                Me.importStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportStatusSpecified() As Boolean
            Get
                Return Me.importStatusFieldSpecified
            End Get
            Set
                Me.importStatusFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Specified partner, this property is serialized on every write, as False unless
        ''' set.
        ''' </summary>
        Public Property ImportFilesZipped() As Boolean
            Get
                Return Me.importFilesZippedField
            End Get
            Set
                Me.importFilesZippedField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Names a folder and optionally its parent. It inherits ETWSObject, so it can also be held in
    ''' an ETWSResponse's Items array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class Folder
        Inherits ETWSObject
        
        Private folderNameField As String
        
        ''' <summary>
        ''' Defaults to 0, which is only sent when parentIDFieldSpecified is True.
        ''' </summary>
        Private parentIDField As Integer
        
        Private parentIDFieldSpecified As Boolean
        
        Public Property FolderName() As String
            Get
                Return Me.folderNameField
            End Get
            Set
                Me.folderNameField = value
            End Set
        End Property
        
        Public Property ParentID() As Integer
            Get
                Return Me.parentIDField
            End Get
            Set
                Me.parentIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, ParentID = 0 with this flag False writes no ParentID element. The same 0
        ''' with the flag True writes a ParentID element holding 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ParentIDSpecified() As Boolean
            Get
                Return Me.parentIDFieldSpecified
            End Get
            Set
                Me.parentIDFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the metadata of one attribute: its display order, its flags, its value limits, its
    ''' data type and a list of allowed values. None of its members has a Specified partner, so
    ''' every value-typed property is written on each serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class AttributeDescription
        Inherits ETWSObject
        
        ''' <summary>
        ''' Always written, as 0 if never set. The same holds for hiddenField, readOnlyField,
        ''' requiredField and dataTypeField.
        ''' </summary>
        Private orderField As Integer
        
        Private nameField As String
        
        Private descriptionField As String
        
        Private hiddenField As Boolean
        
        Private readOnlyField As Boolean
        
        Private requiredField As Boolean
        
        Private defaultValueField As String
        
        ''' <summary>
        ''' The limits are kept as strings, so nothing here checks that they parse, that MinValue is
        ''' below MaxValue, or that DefaultValue lies between them. A Nothing limit is simply
        ''' omitted.
        ''' </summary>
        Private minValueField As String
        
        Private maxValueField As String
        
        Private dataTypeField As DataAttributeType
        
        Private valuesField() As AttribValue
        
        Public Property Order() As Integer
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property Hidden() As Boolean
            Get
                Return Me.hiddenField
            End Get
            Set
                Me.hiddenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the VB keyword ReadOnly. The serialized element name is still taken
        ''' from the property name as written.
        ''' </summary>
        Public Property [ReadOnly]() As Boolean
            Get
                Return Me.readOnlyField
            End Get
            Set
                Me.readOnlyField = value
            End Set
        End Property
        
        Public Property Required() As Boolean
            Get
                Return Me.requiredField
            End Get
            Set
                Me.requiredField = value
            End Set
        End Property
        
        Public Property DefaultValue() As String
            Get
                Return Me.defaultValueField
            End Get
            Set
                Me.defaultValueField = value
            End Set
        End Property
        
        Public Property MinValue() As String
            Get
                Return Me.minValueField
            End Get
            Set
                Me.minValueField = value
            End Set
        End Property
        
        Public Property MaxValue() As String
            Get
                Return Me.maxValueField
            End Get
            Set
                Me.maxValueField = value
            End Set
        End Property
        
        Public Property DataType() As DataAttributeType
            Get
                Return Me.dataTypeField
            End Get
            Set
                Me.dataTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same IsNullable rule as ExtendedImport.CreatedLists: Nothing entries are dropped instead
        ''' of being written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Values() As AttribValue()
            Get
                Return Me.valuesField
            End Get
            Set
                Me.valuesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of a service call: an overall status, object counters, an optional error
    ''' ID and the returned objects. It does not inherit ETWSObject, so it cannot itself be placed
    ''' in another response's Items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class ETWSResponse
        
        ''' <summary>
        ''' Always serialized. Its zero value is written when no status was ever assigned.
        ''' </summary>
        Private overallStatusField As StatusCode
        
        ''' <summary>
        ''' The three counters are independent fields with plain setters, so nothing here keeps
        ''' TotalObjects equal to FailedObjects plus SuccessObjects.
        ''' </summary>
        Private totalObjectsField As Integer
        
        Private failedObjectsField As Integer
        
        Private successObjectsField As Integer
        
        Private errorIDField As Integer
        
        ''' <summary>
        ''' True only when an ErrorID element was read or the caller set it, so ErrorID = 0 with
        ''' this flag False means no error ID was present.
        ''' </summary>
        Private errorIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as the base ETWSObject, so entries must be cast to their concrete class, such as
        ''' Folder or ExtendedImport, before their own properties can be used.
        ''' </summary>
        Private itemsField() As ETWSObject
        
        Public Property OverallStatus() As StatusCode
            Get
                Return Me.overallStatusField
            End Get
            Set
                Me.overallStatusField = value
            End Set
        End Property
        
        Public Property TotalObjects() As Integer
            Get
                Return Me.totalObjectsField
            End Get
            Set
                Me.totalObjectsField = value
            End Set
        End Property
        
        Public Property FailedObjects() As Integer
            Get
                Return Me.failedObjectsField
            End Get
            Set
                Me.failedObjectsField = value
            End Set
        End Property
        
        Public Property SuccessObjects() As Integer
            Get
                Return Me.successObjectsField
            End Get
            Set
                Me.successObjectsField = value
            End Set
        End Property
        
        Public Property ErrorID() As Integer
            Get
                Return Me.errorIDField
            End Get
            Set
                Me.errorIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ErrorIDSpecified() As Boolean
            Get
                Return Me.errorIDFieldSpecified
            End Get
            Set
                Me.errorIDFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' May be Nothing when the XML held no Items element, so check it before looping. The array
        ''' itself is returned, not a copy.
        ''' </summary>
        Public Property Items() As ETWSObject()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the outcome of an asynchronous login. The base class keeps the error, cancel flag
    ''' and user state, and this class adds the raw result array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw return values of the call. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The base constructor stores the exception,
        ''' cancel flag and user state that later back the Error, Cancelled and UserState
        ''' properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LoginCredentials
            Get
                ' Throws before any result is touched: a TargetInvocationException wrapping Error
                ' if the call failed, otherwise an InvalidOperationException if it was cancelled.
                ' This runs on every read, so each access rethrows.
                Me.RaiseExceptionIfNecessary
                ' If element 0 is Nothing, this returns Nothing. An element of another type raises
                ' InvalidCastException, a Nothing array raises NullReferenceException, and an
                ' empty array raises IndexOutOfRangeException.
                Return CType(Me.results(0),LoginCredentials)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the Boolean outcome of an asynchronous logout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogoutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of Nothing to Boolean yields False, so a missing element 0 reads exactly
                ' like an explicit False result.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the LoginStatus produced by an asynchronous password change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LoginStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' If the call failed, the original exception is available as the InnerException of
                ' what RaiseExceptionIfNecessary throws.
                Return CType(Me.results(0),LoginStatus)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns raw XML rather than a typed object, so callers navigate the node themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DiagnosticsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The node is handed back as received, with no schema check, so its shape is
                ' whatever the service returned.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous object description request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DescribeObjectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Error is checked before Cancelled, so a call that both failed and was cancelled
                ' surfaces the failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse whose Items are expected to carry folder data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveFoldersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Items are typed as ETWSObject, so each entry must be cast, for example to
                ' Folder, after this cast succeeds.
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous subscriber creation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Result reflects only transport success. A response whose OverallStatus or
                ' FailedObjects reports problems still returns normally, so inspect those fields
                ' too.
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous subscriber retrieval.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a cancelled call throws instead of returning Nothing, so check
        ''' Cancelled first when a quiet path is wanted.
        ''' </summary>
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous subscriber update.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is stored by reference, so whoever created it must not reuse it for
        ''' another call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous subscriber deletion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Per-object failures appear in the returned counters, not as an exception here.
        ''' </summary>
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous call that adds entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MasterUnsubAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed through unchanged, which lets a handler match this completion to the
        ''' call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from a second entry-creating call, whose result shape is identical
    ''' to MasterUnsubAdd's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateMasterUnsubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' A Nothing element 0 gives a Nothing response, so guard before reading
                ' OverallStatus.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous retrieval call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MasterUnsubRetrieveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Casting is done once per read, so repeated reads return the same response
                ' object.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from a second retrieval call, whose shape matches
    ''' MasterUnsubRetrieve's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveMasterUnsubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Only the base class sees exception and cancelled after this point. This class keeps no
        ''' copy of them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous list creation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateListsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' ErrorID is meaningful only when ErrorIDSpecified is True on the returned response.
        ''' </summary>
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous list retrieval.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveListsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The constructor does no validation, so a Nothing or empty array only fails later,
            ' when Result is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous list update.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateListsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Check TotalObjects against SuccessObjects to see partial updates, since no
                ' exception signals them.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous list deletion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteListsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept whole even though Result uses only its first entry.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous retrieval of a list's subscribers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveListSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' The returned Items may be Nothing when nothing matched, so test for Nothing
                ' before looping.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous subscriber import.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportListSubscribersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Items can hold ExtendedImport-style entries only as ETWSObject, so cast each one before
        ''' reading ImportID.
        ''' </summary>
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous import-status query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Status details inside the returned objects carry their own Specified flags, so
                ' check ImportStatusSpecified before using ImportStatus.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from the extended form of the subscriber import.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportListSubscribersExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A result of another type in element 0 raises InvalidCastException here, not in
                ' the constructor.
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from the extended import-status query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportStatusExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Construction cannot fail on bad data, since the array is only stored here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous single-segment retrieval.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveSegmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Throws on every read after a failed call, so cache the value once it has been
                ' read successfully.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous retrieval of all segments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveAllSegmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' All segments come back in the one Items array of the response. Nothing here
                ' pages or limits them.
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous retrieval of a list's segments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveListSegmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The cancel flag passed in here is what makes Result throw InvalidOperationException when
        ''' no error is set.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous single-segment refresh.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RefreshSegmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Success of the call says nothing about the refresh itself; read OverallStatus on
                ' the returned response.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous refresh of a list's segments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RefreshListSegmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' Counters on the response tell how many segments succeeded or failed, since
                ' failures do not throw here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers the ETWSResponse from an asynchronous group retrieval.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ETWSResponse
            Get
                ' As in every completion class here, RaiseExceptionIfNecessary must run before the
                ' cast, so that a failed call never hands back a stale or partial result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ETWSResponse)
            End Get
        End Property
    End Class
    
End Namespace
