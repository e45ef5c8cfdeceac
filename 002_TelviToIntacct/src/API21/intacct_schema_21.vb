' Declares the payload classes that XmlSerializer maps to and from XML request elements, one class
' per operation. Each class is a root element named after itself, and all of them share one XML
' namespace. Callers fill the public properties and hand an instance to the serializer. The
' serializer writes undecorated properties as child elements in declaration order, XmlArrayItem
' arrays as a wrapper element with repeated children, and XmlAttribute properties as attributes on
' the root tag. Every accessor only stores or returns its backing field, so nothing is validated
' here. Properties left as Nothing produce no output, and the enum flag attributes are written
' only when they differ from their declared default.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml
Imports System.Xml.Serialization

Namespace API21
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_recurringstatgltrans
        
        ''' <summary>
        ''' Written as the first child element, journalid, because its property is declared first
        ''' and XmlSerializer follows declaration order; moving the property would move the element.
        ''' Left as Nothing, the element is omitted rather than sent empty.
        ''' </summary>
        Private journalidField As String
        
        ''' <summary>
        ''' Holds a nested datecreated object, which the serializer writes as a datecreated element
        ''' whose contents come from that type's own members. Nothing omits the element entirely.
        ''' </summary>
        Private datecreatedField As datecreated
        
        ''' <summary>
        ''' Passed through unchanged. An empty string still emits an empty description element while
        ''' Nothing emits none, so the two are not interchangeable for callers.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Sent as the referenceno element right after description; like every String member here
        ''' it is neither trimmed nor length-checked before serialization.
        ''' </summary>
        Private referencenoField As String
        
        ''' <summary>
        ''' Begins the first group of members: startdate and ending are typed objects written as
        ''' nested elements, and the three strings declared after them complete the group in the
        ''' output.
        ''' </summary>
        Private startdateField As startdate
        
        ''' <summary>
        ''' Typed as ending, so the shape of this element comes from that class; setting it to
        ''' Nothing removes the ending element without affecting startdate.
        ''' </summary>
        Private endingField As ending
        
        ''' <summary>
        ''' modenew, interval and eom are plain strings written after ending in that order; any
        ''' text, including text the receiver would reject, is accepted here without complaint.
        ''' </summary>
        Private modenewField As String
        
        ''' <summary>
        ''' Kept as String even when it holds a number, so a value such as "3" is written verbatim;
        ''' no numeric parsing or range check happens in this class.
        ''' </summary>
        Private intervalField As String
        
        ''' <summary>
        ''' Written as the eom element. Because the type is String rather than Boolean, the caller's
        ''' exact text appears in the XML with no mapping of true or false.
        ''' </summary>
        Private eomField As String
        
        ''' <summary>
        ''' A single string, not an array, so at most one errnotifyemailids element is written
        ''' however many values the text contains.
        ''' </summary>
        Private errnotifyemailidsField As String
        
        ''' <summary>
        ''' Opens the second group, which repeats the first group's layout but uses its own
        ''' revstartdate and revending types, so each of these elements serializes according to its
        ''' own class rather than startdate or ending.
        ''' </summary>
        Private revstartdateField As revstartdate
        
        ''' <summary>
        ''' Nothing here drops only the revending element; the two groups are not linked in this
        ''' class, so the first group's ending value has no effect on it.
        ''' </summary>
        Private revendingField As revending
        
        ''' <summary>
        ''' revmodenew, revinterval and reveom repeat the first group's string trio and are written
        ''' directly after revending, before reverrnotifyemailids.
        ''' </summary>
        Private revmodenewField As String
        
        ''' <summary>
        ''' Independent of interval; nothing in the class keeps the two values consistent or copies
        ''' one into the other.
        ''' </summary>
        Private revintervalField As String
        
        ''' <summary>
        ''' Written as reveom; setting eom never changes this value, and the reverse holds as well.
        ''' </summary>
        Private reveomField As String
        
        ''' <summary>
        ''' Counterpart of errnotifyemailids for the second group. It is still a single string and
        ''' yields at most one element.
        ''' </summary>
        Private reverrnotifyemailidsField As String
        
        ''' <summary>
        ''' isautoreverse and tiereverse are strings rather than Booleans, so the caller chooses the
        ''' exact text and the serializer writes it without conversion.
        ''' </summary>
        Private isautoreverseField As String
        
        ''' <summary>
        ''' Emitted after isautoreverse. No rule here ties its value to isautoreverse, so any
        ''' combination of the two passes through.
        ''' </summary>
        Private tiereverseField As String
        
        ''' <summary>
        ''' Third group: autorevmodenew, autorevinterval and autoreveom follow tiereverse. Unlike
        ''' the first two groups, this group has no date objects of its own in the class.
        ''' </summary>
        Private autorevmodenewField As String
        
        ''' <summary>
        ''' Written verbatim as autorevinterval; leaving it Nothing removes just this one element.
        ''' </summary>
        Private autorevintervalField As String
        
        ''' <summary>
        ''' Last scalar member, so every element declared above it precedes the customfields wrapper
        ''' in the output.
        ''' </summary>
        Private autoreveomField As String
        
        ''' <summary>
        ''' Serialized as one customfields wrapper with a customfield child per array entry. Nothing
        ''' omits the wrapper, while an empty array writes an empty customfields element.
        ''' </summary>
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' Entries are written in array order as glentry children inside statgltransactionentries,
        ''' the final element of this request; no sorting or regrouping happens here.
        ''' </summary>
        Private statgltransactionentriesField() As glentry
        
        '''<remarks/>
        Public Property journalid() As String
            Get
                Return Me.journalidField
            End Get
            Set
                Me.journalidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ending() As ending
            Get
                Return Me.endingField
            End Get
            Set
                Me.endingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property modenew() As String
            Get
                Return Me.modenewField
            End Get
            Set
                Me.modenewField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property interval() As String
            Get
                Return Me.intervalField
            End Get
            Set
                Me.intervalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eom() As String
            Get
                Return Me.eomField
            End Get
            Set
                Me.eomField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errnotifyemailids() As String
            Get
                Return Me.errnotifyemailidsField
            End Get
            Set
                Me.errnotifyemailidsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revstartdate() As revstartdate
            Get
                Return Me.revstartdateField
            End Get
            Set
                Me.revstartdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revending() As revending
            Get
                Return Me.revendingField
            End Get
            Set
                Me.revendingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revmodenew() As String
            Get
                Return Me.revmodenewField
            End Get
            Set
                Me.revmodenewField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revinterval() As String
            Get
                Return Me.revintervalField
            End Get
            Set
                Me.revintervalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reveom() As String
            Get
                Return Me.reveomField
            End Get
            Set
                Me.reveomField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reverrnotifyemailids() As String
            Get
                Return Me.reverrnotifyemailidsField
            End Get
            Set
                Me.reverrnotifyemailidsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isautoreverse() As String
            Get
                Return Me.isautoreverseField
            End Get
            Set
                Me.isautoreverseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tiereverse() As String
            Get
                Return Me.tiereverseField
            End Get
            Set
                Me.tiereverseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property autorevmodenew() As String
            Get
                Return Me.autorevmodenewField
            End Get
            Set
                Me.autorevmodenewField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property autorevinterval() As String
            Get
                Return Me.autorevintervalField
            End Get
            Set
                Me.autorevintervalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property autoreveom() As String
            Get
                Return Me.autoreveomField
            End Get
            Set
                Me.autoreveomField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' Returns the stored array itself, not a copy, so changes a caller makes to its
                ' elements show up the next time this object is serialized.
                Return Me.customfieldsField
            End Get
            Set
                ' Keeps the caller's array reference. Later edits to that array through the
                ' original variable also change what this object will write.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("glentry", IsNullable:=false)>  _
        Public Property statgltransactionentries() As glentry()
            Get
                ' Handed out by reference like customfields; replacing an element through the
                ' returned array changes this request in place.
                Return Me.statgltransactionentriesField
            End Get
            Set
                ' Assigning Nothing clears the entries and removes the statgltransactionentries
                ' wrapper from the output entirely, which differs from assigning an empty array.
                Me.statgltransactionentriesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class get_trialbalance
        
        ''' <summary>
        ''' Holds any mix of enddate objects, startdate objects and strings. Each is written as a
        ''' direct child of the root, named by its runtime type, and String items become
        ''' reportingperiodname elements with no wrapper around the group.
        ''' </summary>
        Private itemsField() As Object
        
        ''' <summary>
        ''' Written after all Items children as showzerobalances; as a String it carries whatever
        ''' flag text the caller sets.
        ''' </summary>
        Private showzerobalancesField As String
        
        ''' <summary>
        ''' showdeptdetail and showlocdetail follow in that order, and either may be left Nothing to
        ''' omit its element independently.
        ''' </summary>
        Private showdeptdetailField As String
        
        ''' <summary>
        ''' Final element of the request, written only when the value is not Nothing.
        ''' </summary>
        Private showlocdetailField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),  _
         System.Xml.Serialization.XmlElementAttribute("reportingperiodname", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("startdate", GetType(startdate))>  _
        Public Property Items() As Object()
            Get
                ' The three allowed element types differ at run time, so the serializer can pick
                ' each element name from the object alone; no separate choice array is needed,
                ' unlike Items1 in get_accountbalances.
                Return Me.itemsField
            End Get
            Set
                ' Element types are not checked on assignment. An item of another type, such as an
                ' Integer, makes the serializer throw InvalidOperationException only when writing.
                ' Example: {a startdate object, an enddate object} writes startdate then enddate,
                ' following array order.
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showzerobalances() As String
            Get
                Return Me.showzerobalancesField
            End Get
            Set
                Me.showzerobalancesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showdeptdetail() As String
            Get
                Return Me.showdeptdetailField
            End Get
            Set
                Me.showdeptdetailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showlocdetail() As String
            Get
                Return Me.showlocdetailField
            End Get
            Set
                Me.showlocdetailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class get_accountbalances
        
        ''' <summary>
        ''' Same date and period choice as get_trialbalance: enddate and startdate objects plus
        ''' String items, the strings becoming reportingperiodname elements.
        ''' </summary>
        Private itemsField() As Object
        
        ''' <summary>
        ''' All four possible element names share the String type, so a value alone cannot tell the
        ''' serializer which name to use; Items1ElementName supplies that name index by index.
        ''' </summary>
        Private items1Field() As String
        
        ''' <summary>
        ''' Parallel array to items1Field: entry i names the element used for Items1(i). Keep both
        ''' arrays the same length, because an item without a matching choice entry makes
        ''' serialization fail.
        ''' </summary>
        Private items1ElementNameField() As Items1ChoiceType1
        
        ''' <summary>
        ''' locationid and departmentid are written after all Items1 elements. Each is an optional
        ''' plain string that appears only when set.
        ''' </summary>
        Private locationidField As String
        
        ''' <summary>
        ''' Follows locationid in the output; it is not tied to locationid, so either may be sent
        ''' alone.
        ''' </summary>
        Private departmentidField As String
        
        ''' <summary>
        ''' Final element. Here showzerobalances comes after departmentid, whereas get_trialbalance
        ''' writes its own copy right after the date items.
        ''' </summary>
        Private showzerobalancesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),  _
         System.Xml.Serialization.XmlElementAttribute("reportingperiodname", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("startdate", GetType(startdate))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("accountgroupname", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("endaccountno", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("startaccountno", GetType(String)),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("Items1ElementName")>  _
        Public Property Items1() As String()
            Get
                ' Worked example: Items1 = {"1000", "1999"} with Items1ElementName = {the
                ' startaccountno choice, the endaccountno choice} writes a startaccountno of 1000
                ' and then an endaccountno of 1999. Changing only one of the two arrays would pair
                ' the values with the wrong names.
                Return Me.items1Field
            End Get
            Set
                ' Assigning Items1 does not resize or reset Items1ElementName, so callers must
                ' replace both arrays together to keep the indexes aligned.
                Me.items1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Items1ElementName"),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Items1ElementName() As Items1ChoiceType1()
            Get
                ' Returned by reference. The serializer consults it only to name Items1 elements,
                ' never as content of its own.
                Return Me.items1ElementNameField
            End Get
            Set
                ' XmlIgnore keeps this array out of the XML despite its XmlElement attribute. On
                ' deserialization the serializer fills it to record which element name each Items1
                ' string came from.
                Me.items1ElementNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showzerobalances() As String
            Get
                Return Me.showzerobalancesField
            End Get
            Set
                Me.showzerobalancesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class get_accountgroupdetails
        
        ''' <summary>
        ''' This is the only member, so the request is a get_accountgroupdetails root with at most
        ''' one accountgroupname child; Nothing yields an empty root element.
        ''' </summary>
        Private accountgroupnameField As String
        
        '''<remarks/>
        Public Property accountgroupname() As String
            Get
                Return Me.accountgroupnameField
            End Get
            Set
                Me.accountgroupnameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_journal
        
        ''' <summary>
        ''' symbol is a child element here, whereas update_journal and delete_journal carry symbol
        ''' as an attribute on their root tag.
        ''' </summary>
        Private symbolField As String
        
        ''' <summary>
        ''' Written after symbol as the title element; no length or content rule is applied.
        ''' </summary>
        Private titleField As String
        
        ''' <summary>
        ''' The status text is sent exactly as set, with no list of allowed values checked in this
        ''' class.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' An externalid element with the caller's text. The update and delete classes instead
        ''' expose an externalkey enum attribute.
        ''' </summary>
        Private externalidField As String
        
        ''' <summary>
        ''' Last child element. ignoreduplicates is an attribute, so it appears on the opening root
        ''' tag rather than after bookkey.
        ''' </summary>
        Private bookkeyField As String
        
        ''' <summary>
        ''' Initialised to the false member so that a new instance matches the DefaultValue
        ''' attribute below, and the serializer skips the attribute. Only a different value adds
        ''' ignoreduplicates to the root. If the initializer and DefaultValue ever disagree, every
        ''' fresh object would emit the attribute.
        ''' </summary>
        Private ignoreduplicatesField As create_journalIgnoreduplicates = create_journalIgnoreduplicates.false
        
        '''<remarks/>
        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_journalIgnoreduplicates.false)>  _
        Public Property ignoreduplicates() As create_journalIgnoreduplicates
            Get
                ' When XML without this attribute is read back, the field keeps its initializer
                ' value, so a missing attribute and the false member give the same object state.
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_journal
        
        ''' <summary>
        ''' title and status are the only child elements here; symbol and externalkey travel as
        ''' attributes of the update_journal root tag.
        ''' </summary>
        Private titleField As String
        
        ''' <summary>
        ''' Written after title when set; leaving it Nothing omits the status element from the
        ''' update.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' Serialized as an attribute, so it appears once on the root tag, and Nothing drops the
        ''' attribute rather than writing an empty one.
        ''' </summary>
        Private symbolField As String
        
        ''' <summary>
        ''' Uses the same default-omission rule as ignoreduplicates in create_journal: the attribute
        ''' is written only when set to something other than the false member.
        ''' </summary>
        Private externalkeyField As update_journalExternalkey = update_journalExternalkey.false
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property symbol() As String
            Get
                ' Because this is an XmlAttribute, it must stay a simple type; turning it into a
                ' class would make XmlSerializer construction fail for this type.
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_journalExternalkey.false)>  _
        Public Property externalkey() As update_journalExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_journal
        
        ''' <summary>
        ''' Same member layout as update_journal, with title and status elements plus symbol and
        ''' externalkey attributes, so delete_journal serializes to the same shape under a different
        ''' root name.
        ''' </summary>
        Private titleField As String
        
        Private statusField As String
        
        Private symbolField As String
        
        ''' <summary>
        ''' The initializer and the DefaultValue on externalkey both use the false member, so a new
        ''' object writes no externalkey attribute.
        ''' </summary>
        Private externalkeyField As delete_journalExternalkey = delete_journalExternalkey.false
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_journalExternalkey.false)>  _
        Public Property externalkey() As delete_journalExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_statjournal
        
        ''' <summary>
        ''' Same layout as create_journal without externalid: symbol, title, status and bookkey are
        ''' written as elements in that order.
        ''' </summary>
        Private symbolField As String
        
        Private titleField As String
        
        Private statusField As String
        
        Private bookkeyField As String
        
        ''' <summary>
        ''' Default-omission flag again. The attribute shows up only when a caller assigns a member
        ''' other than false.
        ''' </summary>
        Private ignoreduplicatesField As create_statjournalIgnoreduplicates = create_statjournalIgnoreduplicates.false
        
        '''<remarks/>
        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_statjournalIgnoreduplicates.false)>  _
        Public Property ignoreduplicates() As create_statjournalIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_statjournal
        
        ''' <summary>
        ''' Mirrors delete_journal field for field, under the delete_statjournal root name and its
        ''' own externalkey enum type.
        ''' </summary>
        Private titleField As String
        
        Private statusField As String
        
        Private symbolField As String
        
        ''' <summary>
        ''' Each update and delete class declares its own externalkey enum, so values here are of
        ''' delete_statjournalExternalkey; the omission rule is unchanged.
        ''' </summary>
        Private externalkeyField As delete_statjournalExternalkey = delete_statjournalExternalkey.false
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_statjournalExternalkey.false)>  _
        Public Property externalkey() As delete_statjournalExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_glaccount
        
        ''' <summary>
        ''' glaccountno is a child element in this create request, but update_glaccount and
        ''' delete_glaccount write it as an attribute.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' Written directly after glaccountno; Nothing leaves the title element out.
        ''' </summary>
        Private titleField As String
        
        ''' <summary>
        ''' normalbalance, accounttype, closingtype and closingaccountno are strings written in that
        ''' sequence. No link between closingtype and closingaccountno is checked here.
        ''' </summary>
        Private normalbalanceField As String
        
        Private accounttypeField As String
        
        Private closingtypeField As String
        
        Private closingaccountnoField As String
        
        ''' <summary>
        ''' status is written before the require strings, unlike create_statglaccount, which puts
        ''' status last.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' Starts eight require strings (dept, loc, project, customer, vendor, item, employee,
        ''' class). Each becomes its own element only when not Nothing, so the unset ones are simply
        ''' absent.
        ''' </summary>
        Private requiredeptField As String
        
        Private requirelocField As String
        
        Private requireprojectField As String
        
        Private requirecustomerField As String
        
        Private requirevendorField As String
        
        Private requireitemField As String
        
        Private requireemployeeField As String
        
        Private requireclassField As String
        
        ''' <summary>
        ''' taxable is a String, so its text is written unchanged, without any conversion to a
        ''' Boolean form.
        ''' </summary>
        Private taxableField As String
        
        ''' <summary>
        ''' The externalid element follows taxable and precedes the customfields wrapper.
        ''' </summary>
        Private externalidField As String
        
        ''' <summary>
        ''' Placed between externalid and category, so its customfields wrapper appears at that
        ''' point in the output; moving the property changes the element order.
        ''' </summary>
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' category, taxcode and mrccode are the trailing string elements, written in that order
        ''' after customfields.
        ''' </summary>
        Private categoryField As String
        
        Private taxcodeField As String
        
        Private mrccodeField As String
        
        ''' <summary>
        ''' Initialised to match its DefaultValue, so ignoreduplicates is absent from the root tag
        ''' unless explicitly changed.
        ''' </summary>
        Private ignoreduplicatesField As create_glaccountIgnoreduplicates = create_glaccountIgnoreduplicates.false
        
        '''<remarks/>
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property normalbalance() As String
            Get
                Return Me.normalbalanceField
            End Get
            Set
                Me.normalbalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accounttype() As String
            Get
                Return Me.accounttypeField
            End Get
            Set
                Me.accounttypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closingtype() As String
            Get
                Return Me.closingtypeField
            End Get
            Set
                Me.closingtypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closingaccountno() As String
            Get
                Return Me.closingaccountnoField
            End Get
            Set
                Me.closingaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requiredept() As String
            Get
                Return Me.requiredeptField
            End Get
            Set
                Me.requiredeptField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireloc() As String
            Get
                Return Me.requirelocField
            End Get
            Set
                Me.requirelocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireproject() As String
            Get
                Return Me.requireprojectField
            End Get
            Set
                Me.requireprojectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirecustomer() As String
            Get
                Return Me.requirecustomerField
            End Get
            Set
                Me.requirecustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirevendor() As String
            Get
                Return Me.requirevendorField
            End Get
            Set
                Me.requirevendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireitem() As String
            Get
                Return Me.requireitemField
            End Get
            Set
                Me.requireitemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireemployee() As String
            Get
                Return Me.requireemployeeField
            End Get
            Set
                Me.requireemployeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireclass() As String
            Get
                Return Me.requireclassField
            End Get
            Set
                Me.requireclassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxable() As String
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' The same array reference is returned on each get, so appending requires building
                ' a new array and assigning it through the setter.
                Return Me.customfieldsField
            End Get
            Set
                ' Stores the given array without copying or filtering; an empty array still writes
                ' an empty customfields wrapper.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxcode() As String
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mrccode() As String
            Get
                Return Me.mrccodeField
            End Get
            Set
                Me.mrccodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_glaccountIgnoreduplicates.false)>  _
        Public Property ignoreduplicates() As create_glaccountIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_glaccount
        
        ''' <summary>
        ''' Same elements as create_glaccount minus externalid, with glaccountno moved to an
        ''' attribute. title is therefore the first child element here.
        ''' </summary>
        Private titleField As String
        
        Private normalbalanceField As String
        
        Private accounttypeField As String
        
        Private closingtypeField As String
        
        Private closingaccountnoField As String
        
        Private statusField As String
        
        Private requiredeptField As String
        
        Private requirelocField As String
        
        Private requireprojectField As String
        
        Private requirecustomerField As String
        
        Private requirevendorField As String
        
        Private requireitemField As String
        
        Private requireemployeeField As String
        
        Private requireclassField As String
        
        ''' <summary>
        ''' Written after requireclass as in create_glaccount; the String value passes through as
        ''' typed.
        ''' </summary>
        Private taxableField As String
        
        ''' <summary>
        ''' Wrapper customfields written between taxable and category, matching the create class's
        ''' relative order.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Private categoryField As String
        
        Private taxcodeField As String
        
        Private mrccodeField As String
        
        ''' <summary>
        ''' Declared near the end, yet written as an attribute on the root, so its position does not
        ''' affect child element order.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' The set_nulls attribute is written only when set to a member other than false. This
        ''' class only carries the flag and does nothing else with it.
        ''' </summary>
        Private set_nullsField As update_glaccountSet_nulls = update_glaccountSet_nulls.false
        
        ''' <summary>
        ''' The externalkey attribute follows the same rule, absent by default because the
        ''' initializer equals its DefaultValue.
        ''' </summary>
        Private externalkeyField As update_glaccountExternalkey = update_glaccountExternalkey.false
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property normalbalance() As String
            Get
                Return Me.normalbalanceField
            End Get
            Set
                Me.normalbalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accounttype() As String
            Get
                Return Me.accounttypeField
            End Get
            Set
                Me.accounttypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closingtype() As String
            Get
                Return Me.closingtypeField
            End Get
            Set
                Me.closingtypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closingaccountno() As String
            Get
                Return Me.closingaccountnoField
            End Get
            Set
                Me.closingaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requiredept() As String
            Get
                Return Me.requiredeptField
            End Get
            Set
                Me.requiredeptField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireloc() As String
            Get
                Return Me.requirelocField
            End Get
            Set
                Me.requirelocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireproject() As String
            Get
                Return Me.requireprojectField
            End Get
            Set
                Me.requireprojectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirecustomer() As String
            Get
                Return Me.requirecustomerField
            End Get
            Set
                Me.requirecustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirevendor() As String
            Get
                Return Me.requirevendorField
            End Get
            Set
                Me.requirevendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireitem() As String
            Get
                Return Me.requireitemField
            End Get
            Set
                Me.requireitemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireemployee() As String
            Get
                Return Me.requireemployeeField
            End Get
            Set
                Me.requireemployeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireclass() As String
            Get
                Return Me.requireclassField
            End Get
            Set
                Me.requireclassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxable() As String
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                ' Replacing the array here fully overwrites the previous custom field list held by
                ' this object; entries are not merged.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxcode() As String
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mrccode() As String
            Get
                Return Me.mrccodeField
            End Get
            Set
                Me.mrccodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_glaccountSet_nulls.false)>  _
        Public Property set_nulls() As update_glaccountSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_glaccountExternalkey.false)>  _
        Public Property externalkey() As update_glaccountExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_glaccount
        
        ''' <summary>
        ''' The whole request is made of attributes: a delete_glaccount root with glaccountno and,
        ''' when not the false member, externalkey, and no child elements.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' Default false keeps externalkey off the root tag unless a caller sets another member.
        ''' </summary>
        Private externalkeyField As delete_glaccountExternalkey = delete_glaccountExternalkey.false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_glaccountExternalkey.false)>  _
        Public Property externalkey() As delete_glaccountExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_statglaccount
        
        ''' <summary>
        ''' A subset of create_glaccount's members: glaccountno, title, the eight require strings,
        ''' customfields, category and status, with status written last.
        ''' </summary>
        Private glaccountnoField As String
        
        Private titleField As String
        
        Private requiredeptField As String
        
        Private requirelocField As String
        
        Private requireprojectField As String
        
        Private requirecustomerField As String
        
        Private requirevendorField As String
        
        Private requireitemField As String
        
        Private requireemployeeField As String
        
        Private requireclassField As String
        
        ''' <summary>
        ''' The customfields wrapper comes right after requireclass here, since this class has no
        ''' taxable or externalid element.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Private categoryField As String
        
        ''' <summary>
        ''' Final element of the request; Nothing omits it.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' Matches its DefaultValue, so new instances write no ignoreduplicates attribute.
        ''' </summary>
        Private ignoreduplicatesField As create_statglaccountIgnoreduplicates = create_statglaccountIgnoreduplicates.false
        
        '''<remarks/>
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requiredept() As String
            Get
                Return Me.requiredeptField
            End Get
            Set
                Me.requiredeptField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireloc() As String
            Get
                Return Me.requirelocField
            End Get
            Set
                Me.requirelocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireproject() As String
            Get
                Return Me.requireprojectField
            End Get
            Set
                Me.requireprojectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirecustomer() As String
            Get
                Return Me.requirecustomerField
            End Get
            Set
                Me.requirecustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirevendor() As String
            Get
                Return Me.requirevendorField
            End Get
            Set
                Me.requirevendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireitem() As String
            Get
                Return Me.requireitemField
            End Get
            Set
                Me.requireitemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireemployee() As String
            Get
                Return Me.requireemployeeField
            End Get
            Set
                Me.requireemployeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireclass() As String
            Get
                Return Me.requireclassField
            End Get
            Set
                Me.requireclassField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                ' Stores the reference as given; later changes through the caller's variable
                ' affect the serialized output.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_statglaccountIgnoreduplicates.false)>  _
        Public Property ignoreduplicates() As create_statglaccountIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_statglaccount
        
        ''' <summary>
        ''' Same as create_statglaccount except that glaccountno becomes an attribute, with
        ''' set_nulls and externalkey attributes added.
        ''' </summary>
        Private titleField As String
        
        Private requiredeptField As String
        
        Private requirelocField As String
        
        Private requireprojectField As String
        
        Private requirecustomerField As String
        
        Private requirevendorField As String
        
        Private requireitemField As String
        
        Private requireemployeeField As String
        
        Private requireclassField As String
        
        Private customfieldsField() As customfield
        
        Private categoryField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Serialized as an attribute on update_statglaccount, so its declaration after status does
        ''' not place it after status in the XML.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' The set_nulls attribute appears only when assigned a member other than false; the
        ''' initializer and DefaultValue agree.
        ''' </summary>
        Private set_nullsField As update_statglaccountSet_nulls = update_statglaccountSet_nulls.false
        
        ''' <summary>
        ''' Absent from the output by default, for the same reason as set_nulls.
        ''' </summary>
        Private externalkeyField As update_statglaccountExternalkey = update_statglaccountExternalkey.false
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requiredept() As String
            Get
                Return Me.requiredeptField
            End Get
            Set
                Me.requiredeptField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireloc() As String
            Get
                Return Me.requirelocField
            End Get
            Set
                Me.requirelocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireproject() As String
            Get
                Return Me.requireprojectField
            End Get
            Set
                Me.requireprojectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirecustomer() As String
            Get
                Return Me.requirecustomerField
            End Get
            Set
                Me.requirecustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requirevendor() As String
            Get
                Return Me.requirevendorField
            End Get
            Set
                Me.requirevendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireitem() As String
            Get
                Return Me.requireitemField
            End Get
            Set
                Me.requireitemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireemployee() As String
            Get
                Return Me.requireemployeeField
            End Get
            Set
                Me.requireemployeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requireclass() As String
            Get
                Return Me.requireclassField
            End Get
            Set
                Me.requireclassField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                ' Assigning Nothing drops the customfields wrapper from this update, while an
                ' empty array writes it empty.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_statglaccountSet_nulls.false)>  _
        Public Property set_nulls() As update_statglaccountSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_statglaccountExternalkey.false)>  _
        Public Property externalkey() As update_statglaccountExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_statglaccount
        
        ''' <summary>
        ''' Attribute-only request like delete_glaccount, under the delete_statglaccount root, with
        ''' glaccountno on the root tag.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' Written only when changed from the false member, so a default delete_statglaccount
        ''' carries a single glaccountno attribute.
        ''' </summary>
        Private externalkeyField As delete_statglaccountExternalkey = delete_statglaccountExternalkey.false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_statglaccountExternalkey.false)>  _
        Public Property externalkey() As delete_statglaccountExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
End Namespace
