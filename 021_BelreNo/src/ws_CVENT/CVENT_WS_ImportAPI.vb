' Declares the classes that XmlSerializer maps to and from elements of a SOAP service's XML
' namespace. They cover results of contact, contact-group, distribution-list and invitee calls, a
' login result, object and field descriptions, lookup lists, search filters, and two
' event-argument classes for asynchronous calls. Each class stores values in private fields behind
' public properties and has no logic, so its attributes alone decide the XML shape. XmlAttribute
' properties become attributes, unattributed properties become child elements, XmlElement arrays
' become repeated siblings, and XmlArrayItem arrays get a wrapper element. CvSearch nests Filter
' objects, DescribeCvObjectResult nests Field and CustomField, and DescribeGlobalResult nests
' LookUp, so these types appear inside one another in the XML.
Namespace ws_CVENT

    ''' <summary>
    ''' Holds what the serializer reads for a CreateDistributionListResult element: Id, Success and
    ''' ReferenceId come from its attributes and Errors from a nested wrapper. Serializable also
    ''' permits runtime serialization, DebuggerStepThrough makes the debugger step over these
    ''' accessors, and DesignerCategory("code") opens the class in the code editor rather than a
    ''' designer surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class CreateDistributionListResult

        ''' <summary>
        ''' Nothing until the serializer meets an Errors element or a caller assigns an array. Error
        ''' is bracketed because it is a reserved word in Visual Basic, and the brackets do not
        ''' change the type name.
        ''' </summary>
        Private errorsField() As [Error]

        ''' <summary>
        ''' Stays Nothing when the Id attribute is absent, because a String attribute has no
        ''' Specified flag. On output the serializer omits the attribute while this field is
        ''' Nothing.
        ''' </summary>
        Private idField As String

        ''' <summary>
        ''' Boolean defaults to False, so a False here cannot by itself tell a reported failure from
        ''' a missing attribute; successFieldSpecified makes that distinction.
        ''' </summary>
        Private successField As Boolean

        ''' <summary>
        ''' Set to True by the serializer when the Success attribute is present in the XML. When
        ''' this object is serialized, it must be True for Success to be written at all.
        ''' </summary>
        Private successFieldSpecified As Boolean

        Private referenceIdField As String

        ''' <summary>
        ''' With XmlArrayItem and IsNullable False, the array maps to an Errors wrapper element that
        ''' holds one Error child per entry. Nothing entries are skipped instead of being written as
        ''' nil elements, and a Nothing array leaves the wrapper out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to an attribute of this element rather than to a child element, so its text must
        ''' fit in an attribute value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Meaningful only together with SuccessSpecified. Code that sets Success to True for
        ''' output must also set SuccessSpecified to True, or the attribute is dropped and a reader
        ''' sees no value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. The serializer finds it by name, the
        ''' property name plus Specified, and treats it as the presence switch for Success.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A plain String attribute handled like Id: it is Nothing when absent and omitted on
        ''' output when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Has the same members and XML mapping as CreateDistributionListResult, in the same
    ''' declaration order. Only the XML type name that the serializer binds to this class differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class CreateContactGroupResult

        ''' <summary>
        ''' The setter stores the array reference itself, not a copy, so later changes to its
        ''' entries made through the caller's variable show up through Errors.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private successField As Boolean

        ''' <summary>
        ''' False after construction and after any read where the Success attribute was missing.
        ''' Check it before trusting Success.
        ''' </summary>
        Private successFieldSpecified As Boolean

        Private referenceIdField As String

        ''' <summary>
        ''' A response carrying an empty Errors wrapper and one with no wrapper can come back
        ''' differently: check for Nothing before reading Length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute only when SuccessSpecified is True. With the flag False, setting
        ''' this property has no effect on the XML produced.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. The serializer pairs it with Success purely through
        ''' the naming convention, so renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Carries the same data as the create results, but ReferenceId is declared before Success
    ''' here. The order of XML attributes does not affect how the serializer reads them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class ManageDistributionListResult

        ''' <summary>
        ''' Filled only from the Errors wrapper element. Each child must be named Error to land in
        ''' the array, since XmlArrayItem takes its element name from the item type.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Tells whether the Success attribute was present; the serializer sets it while reading
        ''' and consults it while writing.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' Items are written as Error children of an Errors wrapper. A Nothing entry in the array
        ''' is skipped rather than sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Reads False both when the service sent False and when the attribute was missing;
        ''' SuccessSpecified separates the two cases.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' Not written to the XML. It must be True before serializing if the Success attribute is
        ''' to appear.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Identical in shape to ManageDistributionListResult. It keeps its own class so the serializer
    ''' can bind a distinct XML type name to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class ManageContactGroupResult

        ''' <summary>
        ''' Stays Nothing unless an Errors wrapper element is read, so callers should test for
        ''' Nothing before looping over Errors.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Reset to True by the serializer only when the Success attribute is read. Otherwise it
        ''' keeps its default of False.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' The wrapper element is named after this property and each child after the Error type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        ''' <summary>
        ''' A value type attribute controlled by SuccessSpecified: the serializer writes it only
        ''' while that flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Extends the common Errors, Id, ReferenceId and Success set with a SourceId attribute; every
    ''' scalar value arrives as an attribute of the element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class DeleteContactResult

        ''' <summary>
        ''' Holds whatever array the serializer builds from the Errors wrapper, or Nothing when none
        ''' was read.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        ''' <summary>
        ''' A third identifier attribute alongside Id and ReferenceId. Like them it is a String with
        ''' no Specified flag, so absence shows up as Nothing.
        ''' </summary>
        Private sourceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Backs SuccessSpecified. It is the only record here of whether Success came from the XML
        ''' or is just the Boolean default.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' Mapped through an Errors wrapper with Error children, and null entries are skipped on
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an attribute named SourceId and omitted on output while it is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored by the serializer as data but read by it as the presence switch for Success.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Uses the same five members as the manage results: an Errors wrapper plus Id, ReferenceId and
    ''' a Success flag with its Specified companion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class UpdateInviteeInternalInfoResult

        ''' <summary>
        ''' Nothing until the serializer reads an Errors wrapper or a caller assigns it.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' A newly created instance has this False, so a Success of True set in code is not
        ''' serialized until this is set as well.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' One Error child is written per non-Nothing entry inside the Errors wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False, and absence of the attribute leaves it False. Read SuccessSpecified
        ''' to know whether False was actually reported.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer sets this during reading when Success is present and checks it during
        ''' writing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The only result here that adds a second optional Boolean, NewContact, so it has two
    ''' independent Specified flags. Each controls just its own attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class UpsertContactResult

        ''' <summary>
        ''' Receives the array built from an Errors wrapper element, or stays Nothing.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        ''' <summary>
        ''' String attribute alongside Id and ReferenceId. Absence reads as Nothing, and Nothing is
        ''' not written.
        ''' </summary>
        Private sourceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Tracks presence of Success only. NewContact has its own separate flag in
        ''' newContactFieldSpecified.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' Like Success, reads as False both when reported False and when the attribute is absent.
        ''' </summary>
        Private newContactField As Boolean

        ''' <summary>
        ''' True only when the NewContact attribute was read or a caller set it. It has no link to
        ''' successFieldSpecified, so one attribute can be present while the other is missing.
        ''' </summary>
        Private newContactFieldSpecified As Boolean

        ''' <summary>
        ''' Mapped to an Errors wrapper with Error children, and Nothing entries are left out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a NewContact attribute only while NewContactSpecified is True. Given a
        ''' response whose attributes include Success and NewContact, both Specified flags end up
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property NewContact() As Boolean
            Get
                Return Me.newContactField
            End Get
            Set
                Me.newContactField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML. The serializer ties it to NewContact by name, and it must be set
        ''' for NewContact to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property NewContactSpecified() As Boolean
            Get
                Return Me.newContactFieldSpecified
            End Get
            Set
                Me.newContactFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Has the same attribute set as DeleteContactResult, including SourceId. It differs from
    ''' UpsertContactResult only by lacking the NewContact pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class UpdateContactResult

        ''' <summary>
        ''' Filled from the Errors wrapper element when one is present in the XML.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private sourceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Lets callers tell a missing Success attribute from an explicit False.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' An Errors wrapper element with one Error child per non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the SourceId attribute is absent, and left out of the output while Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for Success: it is set while reading and obeyed while writing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Shares its member list and order with UpdateContactResult. Only the bound XML type name
    ''' tells the two apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class CreateContactResult

        ''' <summary>
        ''' Nothing until an Errors wrapper is read or a caller sets it.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private sourceIdField As String

        Private successField As Boolean

        ''' <summary>
        ''' Starts False, so serializing a new instance omits Success unless this is set to True.
        ''' </summary>
        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' Each Error entry becomes a child of the Errors wrapper, and null entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' Not serialized. It decides whether Success is written and records whether it was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Differs from the other result types: failure detail arrives as one ErrorMessage string
    ''' attribute rather than an Errors array. Every member is an attribute, so the element has no
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class LoginResult

        ''' <summary>
        ''' False both on an explicit failure and when the attribute is missing, so check
        ''' loginSuccessFieldSpecified before reading it as a failure.
        ''' </summary>
        Private loginSuccessField As Boolean

        ''' <summary>
        ''' Set by the serializer when the LoginSuccess attribute is present in the XML.
        ''' </summary>
        Private loginSuccessFieldSpecified As Boolean

        ''' <summary>
        ''' A String attribute that stays Nothing when the service omits it.
        ''' </summary>
        Private serverURLField As String

        ''' <summary>
        ''' Held as plain text in an attribute and passed through unchanged. Nothing in this class
        ''' validates or parses it.
        ''' </summary>
        Private cventSessionHeaderField As String

        ''' <summary>
        ''' Nothing when no ErrorMessage attribute is present. An empty attribute value would read
        ''' as an empty string rather than Nothing.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' Written only while LoginSuccessSpecified is True, like the other optional Booleans here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property LoginSuccess() As Boolean
            Get
                Return Me.loginSuccessField
            End Get
            Set
                Me.loginSuccessField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps it out of the XML. The serializer matches it to LoginSuccess by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property LoginSuccessSpecified() As Boolean
            Get
                Return Me.loginSuccessFieldSpecified
            End Get
            Set
                Me.loginSuccessFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ServerURL() As String
            Get
                Return Me.serverURLField
            End Get
            Set
                Me.serverURLField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under the attribute name CventSessionHeader and omitted while Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property CventSessionHeader() As String
            Get
                Return Me.cventSessionHeaderField
            End Get
            Set
                Me.cventSessionHeaderField = value
            End Set
        End Property

        ''' <summary>
        ''' The only text channel for failure detail on this type; it is Nothing when the attribute
        ''' is missing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Describes one custom field. Its answers nest as repeated AnswerDetail children, and every
    ''' other member is a String attribute, so none of them needs a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class CustomField

        ''' <summary>
        ''' Built from AnswerDetail child elements; the AnswerDetail type is used here only as the
        ''' array element.
        ''' </summary>
        Private answerDetailField() As AnswerDetail

        Private idField As String

        Private nameField As String

        Private categoryField As String

        ''' <summary>
        ''' Kept as raw text. Nothing here restricts it to a fixed set of values.
        ''' </summary>
        Private fieldTypeField As String

        Private formatField As String

        ''' <summary>
        ''' Stored as a String even though it names an order, so comparisons on it are textual.
        ''' </summary>
        Private sortOrderField As String

        ''' <summary>
        ''' XmlElement writes each entry as a direct AnswerDetail child with no wrapper element, so
        ''' three answers become three sibling AnswerDetail elements inside this element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AnswerDetail")>
        Public Property AnswerDetail() As AnswerDetail()
            Get
                Return Me.answerDetailField
            End Get
            Set
                Me.answerDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' The only identifier on this type, carried as an attribute named Id.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property FieldType() As String
            Get
                Return Me.fieldTypeField
            End Get
            Set
                Me.fieldTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' A String attribute that is passed through unchanged; nothing in this class interprets
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Format() As String
            Get
                Return Me.formatField
            End Get
            Set
                Me.formatField = value
            End Set
        End Property

        ''' <summary>
        ''' Sorting CustomField entries by this value compares text, so "10" sorts before "9" unless
        ''' the caller converts it to a number first.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SortOrder() As String
            Get
                Return Me.sortOrderField
            End Get
            Set
                Me.sortOrderField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Wraps a single Value attribute. Field uses it as the element type of its LookUpDetail list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class LookUpDetail

        ''' <summary>
        ''' Nothing when the Value attribute is absent.
        ''' </summary>
        Private valueField As String

        ''' <summary>
        ''' Mapped to a Value attribute on each LookUpDetail element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Describes one standard field. It mixes String attributes, an Integer MaxLength and three
    ''' Boolean flags, each value type paired with its own Specified companion, plus repeated
    ''' LookUpDetail children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class Field

        ''' <summary>
        ''' Built from repeated LookUpDetail child elements that have no wrapper.
        ''' </summary>
        Private lookUpDetailField() As LookUpDetail

        Private nameField As String

        Private objectLocationField As String

        Private dataTypeField As String

        ''' <summary>
        ''' Reads as 0 when the attribute is absent, so only maxLengthFieldSpecified distinguishes
        ''' that from a MaxLength that was actually sent as 0.
        ''' </summary>
        Private maxLengthField As Integer

        ''' <summary>
        ''' Set by the serializer when MaxLength is present, and required to be True for MaxLength
        ''' to be written.
        ''' </summary>
        Private maxLengthFieldSpecified As Boolean

        ''' <summary>
        ''' Defaults to False. Its Specified companion records whether the value came from the XML.
        ''' </summary>
        Private searchableField As Boolean

        Private searchableFieldSpecified As Boolean

        ''' <summary>
        ''' A False here is ambiguous until requiredFieldSpecified is checked.
        ''' </summary>
        Private requiredField As Boolean

        Private requiredFieldSpecified As Boolean

        ''' <summary>
        ''' Backs the bracketed [ReadOnly] property. The field name itself needs no brackets.
        ''' </summary>
        Private readOnlyField As Boolean

        Private readOnlyFieldSpecified As Boolean

        ''' <summary>
        ''' Stored as text whatever DataType says, so any conversion to a typed value is left to the
        ''' caller.
        ''' </summary>
        Private defaultValueField As String

        Private defaultSearchValueField As String

        ''' <summary>
        ''' Repeated LookUpDetail children sit directly inside the Field element, and each one
        ''' carries a Value attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("LookUpDetail")>
        Public Property LookUpDetail() As LookUpDetail()
            Get
                Return Me.lookUpDetailField
            End Get
            Set
                Me.lookUpDetailField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ObjectLocation() As String
            Get
                Return Me.objectLocationField
            End Get
            Set
                Me.objectLocationField = value
            End Set
        End Property

        ''' <summary>
        ''' A String attribute kept as sent, and not turned into a .NET type here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property DataType() As String
            Get
                Return Me.dataTypeField
            End Get
            Set
                Me.dataTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when MaxLengthSpecified is True, so a value assigned in code is dropped
        ''' unless that flag is also set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property MaxLength() As Integer
            Get
                Return Me.maxLengthField
            End Get
            Set
                Me.maxLengthField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this out of the XML. The serializer links it to MaxLength by the
        ''' Specified suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MaxLengthSpecified() As Boolean
            Get
                Return Me.maxLengthFieldSpecified
            End Get
            Set
                Me.maxLengthFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes it only while SearchableSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Searchable() As Boolean
            Get
                Return Me.searchableField
            End Get
            Set
                Me.searchableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SearchableSpecified() As Boolean
            Get
                Return Me.searchableFieldSpecified
            End Get
            Set
                Me.searchableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to a Required attribute and governed by RequiredSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Required() As Boolean
            Get
                Return Me.requiredField
            End Get
            Set
                Me.requiredField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RequiredSpecified() As Boolean
            Get
                Return Me.requiredFieldSpecified
            End Get
            Set
                Me.requiredFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because ReadOnly is a Visual Basic keyword. The XML attribute name is still
        ''' ReadOnly, without brackets.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property [ReadOnly]() As Boolean
            Get
                Return Me.readOnlyField
            End Get
            Set
                Me.readOnlyField = value
            End Set
        End Property

        ''' <summary>
        ''' Named without brackets, and the serializer still pairs it with [ReadOnly] because it
        ''' matches on the property name ReadOnly plus Specified.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ReadOnlySpecified() As Boolean
            Get
                Return Me.readOnlyFieldSpecified
            End Get
            Set
                Me.readOnlyFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the attribute is absent. There is no separate flag, so an empty string and
        ''' a missing value read differently.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property DefaultValue() As String
            Get
                Return Me.defaultValueField
            End Get
            Set
                Me.defaultValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Like DefaultValue, a plain String attribute that is omitted on output while Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property DefaultSearchValue() As String
            Get
                Return Me.defaultSearchValueField
            End Get
            Set
                Me.defaultSearchValueField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Describes one object type. Field and CustomField entries appear as repeated children, and
    ''' six Boolean capability attributes each come with a Specified flag, so twelve Boolean fields
    ''' back those six flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class DescribeCvObjectResult

        ''' <summary>
        ''' Filled from repeated Field children. A description with no Field elements leaves this
        ''' without entries.
        ''' </summary>
        Private fieldField() As Field

        ''' <summary>
        ''' Filled from repeated CustomField children, kept separate from the standard Field list.
        ''' </summary>
        Private customFieldField() As CustomField

        Private nameField As String

        ''' <summary>
        ''' Each capability Boolean here reads False when its attribute is missing; the matching
        ''' Specified field tells whether it was actually sent.
        ''' </summary>
        Private creatableField As Boolean

        ''' <summary>
        ''' Set when the Creatable attribute is read. It must be True for Creatable to be written.
        ''' </summary>
        Private creatableFieldSpecified As Boolean

        Private updateableField As Boolean

        Private updateableFieldSpecified As Boolean

        Private deletableField As Boolean

        Private deletableFieldSpecified As Boolean

        ''' <summary>
        ''' The same pattern as the other capability flags: a Boolean value plus its own presence
        ''' flag below it.
        ''' </summary>
        Private replicateableField As Boolean

        Private replicateableFieldSpecified As Boolean

        Private retrieveableField As Boolean

        Private retrieveableFieldSpecified As Boolean

        Private searchableField As Boolean

        Private searchableFieldSpecified As Boolean

        ''' <summary>
        ''' The property and element are both named Field, and so is the item class. XmlElement
        ''' writes each entry as a direct Field child with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Field")>
        Public Property Field() As Field()
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries are written as direct CustomField children. Within this element they follow any
        ''' Field children because the properties are declared in that order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CustomField")>
        Public Property CustomField() As CustomField()
            Get
                Return Me.customFieldField
            End Get
            Set
                Me.customFieldField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as the Creatable attribute only while CreatableSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Creatable() As Boolean
            Get
                Return Me.creatableField
            End Get
            Set
                Me.creatableField = value
            End Set
        End Property

        ''' <summary>
        ''' Not serialized itself. Its name ties it to Creatable as that attribute's presence
        ''' switch.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CreatableSpecified() As Boolean
            Get
                Return Me.creatableFieldSpecified
            End Get
            Set
                Me.creatableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional attribute paired with UpdateableSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Updateable() As Boolean
            Get
                Return Me.updateableField
            End Get
            Set
                Me.updateableField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for Updateable, set on read and obeyed on write.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property UpdateableSpecified() As Boolean
            Get
                Return Me.updateableFieldSpecified
            End Get
            Set
                Me.updateableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reads False when the Deletable attribute is missing, so check DeletableSpecified as
        ''' well.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Deletable() As Boolean
            Get
                Return Me.deletableField
            End Get
            Set
                Me.deletableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore hides this flag from the XML. It gates the Deletable attribute alone.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property DeletableSpecified() As Boolean
            Get
                Return Me.deletableFieldSpecified
            End Get
            Set
                Me.deletableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Governed by ReplicateableSpecified in the same way as the other capability flags.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Replicateable() As Boolean
            Get
                Return Me.replicateableField
            End Get
            Set
                Me.replicateableField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for Replicateable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ReplicateableSpecified() As Boolean
            Get
                Return Me.replicateableFieldSpecified
            End Get
            Set
                Me.replicateableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when RetrieveableSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Retrieveable() As Boolean
            Get
                Return Me.retrieveableField
            End Get
            Set
                Me.retrieveableField = value
            End Set
        End Property

        ''' <summary>
        ''' Records whether Retrieveable came from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RetrieveableSpecified() As Boolean
            Get
                Return Me.retrieveableFieldSpecified
            End Get
            Set
                Me.retrieveableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' An object-level flag, separate from the per-field Searchable on Field entries.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Searchable() As Boolean
            Get
                Return Me.searchableField
            End Get
            Set
                Me.searchableField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for this Searchable attribute only, not for any Field entry's flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SearchableSpecified() As Boolean
            Get
                Return Me.searchableFieldSpecified
            End Get
            Set
                Me.searchableFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Id, Name and Code have no XML attribute mapping, so they are read and written as child
    ''' elements, while Type is an attribute of the LookUp element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class LookUp

        ''' <summary>
        ''' Read from an Id child element, not an attribute, unlike the Id members of the result
        ''' classes.
        ''' </summary>
        Private idField As String

        Private nameField As String

        Private codeField As String

        Private typeField As String

        ''' <summary>
        ''' No attribute on this property, so the serializer maps it to a child element named Id.
        ''' </summary>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Maps to a Name child element. Reordering Id, Name and Code changes the order of the
        ''' child elements written.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Maps to a Code child element and is Nothing when that element is absent.
        ''' </summary>
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        ''' <summary>
        ''' The only member of LookUp that is carried as an attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Mixes a list of object type names, LookUp entries and four Integer limits, each limit paired
    ''' with a Specified flag, so absent limits read as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class DescribeGlobalResult

        ''' <summary>
        ''' Filled from repeated CvObjectTypes elements, one string for each element's text.
        ''' </summary>
        Private cvObjectTypesField() As String

        ''' <summary>
        ''' Built from the LookUp children of a LookUps wrapper element.
        ''' </summary>
        Private lookUpsField() As LookUp

        ''' <summary>
        ''' Reads 0 when the attribute is missing. maxAPICallsFieldSpecified shows whether 0 was
        ''' actually sent.
        ''' </summary>
        Private maxAPICallsField As Integer

        Private maxAPICallsFieldSpecified As Boolean

        ''' <summary>
        ''' Paired with currentAPICallsFieldSpecified in the same way as the other limits.
        ''' </summary>
        Private currentAPICallsField As Integer

        Private currentAPICallsFieldSpecified As Boolean

        ''' <summary>
        ''' Integer with its own presence flag, so a missing attribute reads as 0.
        ''' </summary>
        Private maxBatchSizeField As Integer

        Private maxBatchSizeFieldSpecified As Boolean

        ''' <summary>
        ''' Reads as 0 when absent, so check its Specified flag before using it as a bound.
        ''' </summary>
        Private maxRecordSetField As Integer

        Private maxRecordSetFieldSpecified As Boolean

        ''' <summary>
        ''' XmlElement repeats an element named CvObjectTypes once per string, with no wrapper.
        ''' Given two names, the XML holds two sibling CvObjectTypes elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CvObjectTypes")>
        Public Property CvObjectTypes() As String()
            Get
                Return Me.cvObjectTypesField
            End Get
            Set
                Me.cvObjectTypesField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike CvObjectTypes, this array sits inside a LookUps wrapper with one LookUp child per
        ''' entry, and Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property LookUps() As LookUp()
            Get
                Return Me.lookUpsField
            End Get
            Set
                Me.lookUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when MaxAPICallsSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property MaxAPICalls() As Integer
            Get
                Return Me.maxAPICallsField
            End Get
            Set
                Me.maxAPICallsField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for MaxAPICalls, kept out of the XML by XmlIgnore.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MaxAPICallsSpecified() As Boolean
            Get
                Return Me.maxAPICallsFieldSpecified
            End Get
            Set
                Me.maxAPICallsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' With MaxAPICalls 1000 and CurrentAPICalls 250 both sent, their difference is 750. If
        ''' CurrentAPICalls were missing it would read 0 and the difference would be 1000, so check
        ''' both Specified flags first.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property CurrentAPICalls() As Integer
            Get
                Return Me.currentAPICallsField
            End Get
            Set
                Me.currentAPICallsField = value
            End Set
        End Property

        ''' <summary>
        ''' True only when the CurrentAPICalls attribute was read or a caller set it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CurrentAPICallsSpecified() As Boolean
            Get
                Return Me.currentAPICallsFieldSpecified
            End Get
            Set
                Me.currentAPICallsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reads as 0 when absent, so code sizing batches from it should check
        ''' MaxBatchSizeSpecified first.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property MaxBatchSize() As Integer
            Get
                Return Me.maxBatchSizeField
            End Get
            Set
                Me.maxBatchSizeField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates writing of MaxBatchSize and records whether it was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MaxBatchSizeSpecified() As Boolean
            Get
                Return Me.maxBatchSizeFieldSpecified
            End Get
            Set
                Me.maxBatchSizeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional Integer attribute controlled by MaxRecordSetSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property MaxRecordSet() As Integer
            Get
                Return Me.maxRecordSetField
            End Get
            Set
                Me.maxRecordSetField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for MaxRecordSet.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MaxRecordSetSpecified() As Boolean
            Get
                Return Me.maxRecordSetFieldSpecified
            End Get
            Set
                Me.maxRecordSetFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One search condition. Field, Operator and Value are child elements, and ValueArray is a
    ''' wrapped list of Value elements; none of these members is an attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class Filter

        ''' <summary>
        ''' Held as text and not checked against any field list here.
        ''' </summary>
        Private fieldField As String

        ''' <summary>
        ''' An enum with no Specified companion, so it is always written. An unset instance sends
        ''' the enum's default member.
        ''' </summary>
        Private operatorField As CvSearchOperatorType

        ''' <summary>
        ''' A single value, written as a Value child element when not Nothing.
        ''' </summary>
        Private valueField As String

        ''' <summary>
        ''' A list of values that sits beside the single Value. Both can be set at once, and nothing
        ''' here makes them exclusive.
        ''' </summary>
        Private valueArrayField() As String

        ''' <summary>
        ''' No attribute mapping, so this becomes a Field child element of Filter.
        ''' </summary>
        Public Property Field() As String
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Operator is a Visual Basic keyword. The element is written as Operator
        ''' holding the enum member's name.
        ''' </summary>
        Public Property [Operator]() As CvSearchOperatorType
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a Value child element directly under Filter, not inside ValueArray.
        ''' </summary>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem("Value") writes a ValueArray wrapper whose children are each named Value,
        ''' so Value elements can appear both at Filter level and inside this wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Value", IsNullable:=False)>
        Public Property ValueArray() As String()
            Get
                Return Me.valueArrayField
            End Get
            Set
                Me.valueArrayField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A search request: repeated Filter children plus a SearchType attribute. The filters are kept
    ''' in array order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
    Public Class CvSearch

        ''' <summary>
        ''' Built from repeated Filter children, each holding its own Field, Operator and value
        ''' elements.
        ''' </summary>
        Private filterField() As Filter

        ''' <summary>
        ''' An enum attribute with no Specified flag, so it is always serialized, using the enum's
        ''' default member when never set.
        ''' </summary>
        Private searchTypeField As CvSearchType

        ''' <summary>
        ''' XmlElement writes each Filter as a direct child with no wrapper, so two filters become
        ''' two sibling Filter elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Filter")>
        Public Property Filter() As Filter()
            Get
                Return Me.filterField
            End Get
            Set
                Me.filterField = value
            End Set
        End Property

        ''' <summary>
        ''' Always written as an attribute because enums are value types and no presence flag exists
        ''' for it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SearchType() As CvSearchType
            Get
                Return Me.searchTypeField
            End Get
            Set
                Me.searchTypeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Event data for a completed asynchronous Retrieve call. It keeps the raw result array and
    ''' exposes its first element as a CvObject array only after checking for an error or
    ''' cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class RetrieveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the return values of the asynchronous call. Only index 0 is ever read from it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend restricts construction to code in the same assembly. Outside callers only receive
        ''' these objects through events.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the exception, the cancelled flag and the user state and
            ' exposes them as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Throws instead of returning data when the call failed or was cancelled, so reading
        ''' Result is safe only after Error and Cancelled have been checked or the throw is handled.
        ''' </summary>
        Public ReadOnly Property Result() As CvObject()
            Get
                ' Throws a TargetInvocationException wrapping Error when an error was recorded, or
                ' an InvalidOperationException when the call was cancelled. Otherwise it returns
                ' and the result is read.
                Me.RaiseExceptionIfNecessary()
                ' Casts the first element. A Nothing element yields Nothing, a different type
                ' throws InvalidCastException, and an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0), CvObject())
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Event data for a completed asynchronous GetUpdated call. It follows the same pattern as
    ''' RetrieveCompletedEventArgs, but its result is a String array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class GetUpdatedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The raw return values, of which only the first is exposed.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend constructor: instances are created inside this assembly and passed to event
        ''' handlers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, cancellation flag and user state to AsyncCompletedEventArgs, which
            ' backs RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading this throws when the call failed or was cancelled. Otherwise it returns the
        ''' first result as a String array.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                ' Must run before the cast so that a failed call surfaces its exception instead of
                ' an empty or mistyped result.
                Me.RaiseExceptionIfNecessary()
                ' CType on the first element returns Nothing if it is Nothing and throws
                ' InvalidCastException if it is not a String array.
                Return CType(Me.results(0), String())
            End Get
        End Property

    End Class

End Namespace
