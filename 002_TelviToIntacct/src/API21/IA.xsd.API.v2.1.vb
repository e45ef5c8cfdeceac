' Defines the request payload classes in the API21 namespace as plain holders: each one keeps
' private fields behind get/set properties that contain no logic. A caller fills an instance and
' passes it to XmlSerializer. The attributes on each member map properties to child elements or
' attributes, and the class itself is written as a root element in one shared XML namespace.
' Deserializing runs the same mapping in reverse. The classes named update_ or delete_ carry a key
' written as an attribute of the root, while the container classes wrap arrays of line types,
' either as repeated sibling elements or as a mixed list whose element name follows each entry's
' runtime type; values are stored exactly as given, so formatting and validation are left to the
' caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization


Namespace API21 


    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_task
        
        ''' <summary>
        ''' Each member maps to a child element of the same name, except key, which becomes an
        ''' attribute. A string left as Nothing is omitted from the output, so only the fields
        ''' actually assigned are sent. The serializer writes elements in member order, so
        ''' reordering these members changes the shape of the document.
        ''' </summary>
        Private tasknameField As String
        
        ''' <summary>
        ''' Held as text and never checked or trimmed here, so whatever the caller stores is written
        ''' verbatim.
        ''' </summary>
        Private projectidField As String
        
        ''' <summary>
        ''' A nested object rather than a string, so the date is written as its own child element
        ''' whose inner layout is defined by pbegindate; leaving it Nothing omits the element.
        ''' </summary>
        Private pbegindateField As pbegindate
        
        ''' <summary>
        ''' Same arrangement as pbegindate: a nested object that becomes a child element, or nothing
        ''' at all when unset.
        ''' </summary>
        Private penddateField As penddate
        
        ''' <summary>
        ''' Like the other identifiers in this class, itemid is passed through unchanged, and
        ''' Nothing means the element is not sent.
        ''' </summary>
        Private itemidField As String
        
        ''' <summary>
        ''' Flags and quantities here are strings rather than Boolean or numeric types, so the
        ''' caller chooses the exact text, for example "true" or "12.5", and no culture-specific
        ''' formatting is applied.
        ''' </summary>
        Private billableField As String
        
        ''' <summary>
        ''' The serializer escapes text on output, so characters such as &lt; or &amp; in a
        ''' description need no manual encoding.
        ''' </summary>
        Private taskdescriptionField As String
        
        ''' <summary>
        ''' ismilestone holds text, not a Boolean, so the value must be supplied as the string the
        ''' receiver expects.
        ''' </summary>
        Private ismilestoneField As String
        
        Private utilizedField As String
        
        ''' <summary>
        ''' priority is text as well: a value such as 3 is written as the character 3, with no range
        ''' check.
        ''' </summary>
        Private priorityField As String
        
        ''' <summary>
        ''' taskno and parentkey are independent strings, and nothing in this class links parentkey
        ''' to another update_task instance.
        ''' </summary>
        Private tasknoField As String
        
        ''' <summary>
        ''' taskstatus is not limited to any list of values by this class.
        ''' </summary>
        Private taskstatusField As String
        
        Private parentkeyField As String
        
        ''' <summary>
        ''' budgetqty, estqty and obspercentcomplete are strings too. A value such as 0.5 must
        ''' already be formatted by the caller, and an empty string still produces an empty element,
        ''' whereas Nothing produces none.
        ''' </summary>
        Private budgetqtyField As String
        
        Private estqtyField As String
        
        ''' <summary>
        ''' timetype is a plain string element here and is unrelated in code to the create_timetype
        ''' and update_timetype classes below.
        ''' </summary>
        Private timetypeField As String
        
        Private obspercentcompleteField As String
        
        ''' <summary>
        ''' Written inside a taskresources wrapper element with one employeeid child per entry.
        ''' Nothing omits the wrapper, a zero-length array yields an empty wrapper, and because
        ''' IsNullable is false, Nothing entries inside the array are skipped.
        ''' </summary>
        Private taskresourcesField() As String
        
        ''' <summary>
        ''' Uses the same wrapper pattern as taskresources: a customfields element containing one
        ''' customfield child per non-Nothing entry.
        ''' </summary>
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' Serialized as an attribute on the update_task root instead of as a child element;
        ''' Nothing drops the attribute entirely.
        ''' </summary>
        Private keyField As String
        
        '''<remarks/>
        Public Property taskname() As String
            Get
                Return Me.tasknameField
            End Get
            Set
                Me.tasknameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pbegindate() As pbegindate
            Get
                Return Me.pbegindateField
            End Get
            Set
                Me.pbegindateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property penddate() As penddate
            Get
                Return Me.penddateField
            End Get
            Set
                Me.penddateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billable() As String
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taskdescription() As String
            Get
                Return Me.taskdescriptionField
            End Get
            Set
                Me.taskdescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ismilestone() As String
            Get
                Return Me.ismilestoneField
            End Get
            Set
                Me.ismilestoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property utilized() As String
            Get
                Return Me.utilizedField
            End Get
            Set
                Me.utilizedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property priority() As String
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taskno() As String
            Get
                Return Me.tasknoField
            End Get
            Set
                Me.tasknoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taskstatus() As String
            Get
                Return Me.taskstatusField
            End Get
            Set
                Me.taskstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentkey() As String
            Get
                Return Me.parentkeyField
            End Get
            Set
                Me.parentkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property budgetqty() As String
            Get
                Return Me.budgetqtyField
            End Get
            Set
                Me.budgetqtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property estqty() As String
            Get
                Return Me.estqtyField
            End Get
            Set
                Me.estqtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timetype() As String
            Get
                Return Me.timetypeField
            End Get
            Set
                Me.timetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property obspercentcomplete() As String
            Get
                Return Me.obspercentcompleteField
            End Get
            Set
                Me.obspercentcompleteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("employeeid", IsNullable:=false)>  _
        Public Property taskresources() As String()
            Get
                ' Returns the field's own array, so a caller that edits an entry changes this
                ' object's payload too. Because an array's length is fixed, adding or removing
                ' resources means assigning a new array through the setter.
                Return Me.taskresourcesField
            End Get
            Set
                ' Keeps the caller's array reference as it is, so later changes the caller makes
                ' through that reference appear in the next serialization.
                Me.taskresourcesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_task
        
        ''' <summary>
        ''' This is the only member, so a delete_task document is an empty root element carrying
        ''' just the key attribute; for example, key "T1" gives a root with key="T1" and no
        ''' children.
        ''' </summary>
        Private keyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_timesheet
        
        ''' <summary>
        ''' create_timesheet has the same members, in the same order, as update_timesheet minus key,
        ''' so code that fills one can fill the other the same way.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' begindate is a nested type written as a child element with its own structure, and
        ''' leaving it Nothing omits it.
        ''' </summary>
        Private begindateField As begindate
        
        ''' <summary>
        ''' Free text, escaped by the serializer on output.
        ''' </summary>
        Private timesheetdescriptionField As String
        
        ''' <summary>
        ''' state is free text here, and nothing restricts it to a set of values.
        ''' </summary>
        Private stateField As String
        
        ''' <summary>
        ''' Serialized under a timesheetitems wrapper with one timesheetitem child per entry. The
        ''' GetType argument ties that element name to the timesheetitem type for both writing and
        ''' reading.
        ''' </summary>
        Private timesheetitemsField() As timesheetitem
        
        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property begindate() As begindate
            Get
                Return Me.begindateField
            End Get
            Set
                Me.begindateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timesheetdescription() As String
            Get
                Return Me.timesheetdescriptionField
            End Get
            Set
                Me.timesheetdescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("timesheetitem", GetType(timesheetitem), IsNullable:=false)>  _
        Public Property timesheetitems() As timesheetitem()
            Get
                Return Me.timesheetitemsField
            End Get
            Set
                Me.timesheetitemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_timesheet
        
        ''' <summary>
        ''' Mirrors create_timesheet member for member, then adds key as the final member.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' Nested begindate object, handled exactly as in create_timesheet.
        ''' </summary>
        Private begindateField As begindate
        
        Private timesheetdescriptionField As String
        
        ''' <summary>
        ''' state is copied through unchanged, as in create_timesheet.
        ''' </summary>
        Private stateField As String
        
        ''' <summary>
        ''' Uses the same wrapper layout as create_timesheet. Whatever the array holds when
        ''' serialized is what gets written, and no merging with earlier data happens here.
        ''' </summary>
        Private timesheetitemsField() As timesheetitem
        
        ''' <summary>
        ''' Written as an attribute of the update_timesheet root element rather than as a child;
        ''' Nothing leaves the attribute out.
        ''' </summary>
        Private keyField As String
        
        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property begindate() As begindate
            Get
                Return Me.begindateField
            End Get
            Set
                Me.begindateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timesheetdescription() As String
            Get
                Return Me.timesheetdescriptionField
            End Get
            Set
                Me.timesheetdescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("timesheetitem", GetType(timesheetitem), IsNullable:=false)>  _
        Public Property timesheetitems() As timesheetitem()
            Get
                Return Me.timesheetitemsField
            End Get
            Set
                Me.timesheetitemsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_timesheet
        
        ''' <summary>
        ''' Like delete_task, key is the only member, so the serialized form is a bare root element
        ''' with a single attribute.
        ''' </summary>
        Private keyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_timetype
        
        ''' <summary>
        ''' name appears only in create_timetype. update_timetype has no name member, so a document
        ''' built from that class cannot carry a name element.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' status is text, and no allowed values are enforced.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' accountno and offsetaccountno are separate strings written as sibling elements, and
        ''' nothing here checks that they differ.
        ''' </summary>
        Private accountnoField As String
        
        Private offsetaccountnoField As String
        
        ''' <summary>
        ''' earningtypename travels as plain text.
        ''' </summary>
        Private earningtypenameField As String
        
        ''' <summary>
        ''' Wrapped in a customfields element, with one customfield child per non-Nothing entry.
        ''' </summary>
        Private customfieldsField() As customfield
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set
                Me.accountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property offsetaccountno() As String
            Get
                Return Me.offsetaccountnoField
            End Get
            Set
                Me.offsetaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property earningtypename() As String
            Get
                Return Me.earningtypenameField
            End Get
            Set
                Me.earningtypenameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_timetype
        
        ''' <summary>
        ''' Members start at status. Apart from the missing name and the added key attribute, they
        ''' match create_timetype in the same order.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' accountno and offsetaccountno behave exactly as in create_timetype.
        ''' </summary>
        Private accountnoField As String
        
        Private offsetaccountnoField As String
        
        Private earningtypenameField As String
        
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' Written as an attribute on the update_timetype root, and omitted when Nothing.
        ''' </summary>
        Private keyField As String
        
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
        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set
                Me.accountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property offsetaccountno() As String
            Get
                Return Me.offsetaccountnoField
            End Get
            Set
                Me.offsetaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property earningtypename() As String
            Get
                Return Me.earningtypenameField
            End Get
            Set
                Me.earningtypenameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class delete_timetype
        
        ''' <summary>
        ''' This is the only member, so the class produces an empty root element with a key
        ''' attribute.
        ''' </summary>
        Private keyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class create_vendorentityaccountno
        
        ''' <summary>
        ''' Three plain string elements are written in the order vendorid, accountno, locationid,
        ''' and any left as Nothing is omitted.
        ''' </summary>
        Private vendoridField As String
        
        Private accountnoField As String
        
        Private locationidField As String
        
        '''<remarks/>
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set
                Me.accountnoField = value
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
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class apadjustmentitems
        
        ''' <summary>
        ''' A flattened list: because the array uses XmlElement rather than XmlArrayItem, each entry
        ''' is written as a lineitem element directly under apadjustmentitems, with no extra
        ''' wrapper. An array of two entries gives two sibling lineitem elements.
        ''' </summary>
        Private lineitemField() As lineitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
        Public Property lineitem() As lineitem()
            Get
                ' Returns the array reference held by the object, so edits to its entries are
                ' reflected in what is serialized next.
                Return Me.lineitemField
            End Get
            Set
                Me.lineitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class aradjustmentitems
        
        ''' <summary>
        ''' Same flattened lineitem layout as apadjustmentitems; the two classes differ only in the
        ''' root element name.
        ''' </summary>
        Private lineitemField() As lineitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
        Public Property lineitem() As lineitem()
            Get
                Return Me.lineitemField
            End Get
            Set
                Me.lineitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class billitems
        
        ''' <summary>
        ''' Again the flattened lineitem layout, this time under a billitems root.
        ''' </summary>
        Private lineitemField() As lineitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
        Public Property lineitem() As lineitem()
            Get
                Return Me.lineitemField
            End Get
            Set
                Me.lineitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class check
        
        ''' <summary>
        ''' bankaccountid and checkno are both kept as text, so a check number with leading zeros,
        ''' such as 00042, keeps them.
        ''' </summary>
        Private bankaccountidField As String
        
        Private checknoField As String
        
        '''<remarks/>
        Public Property bankaccountid() As String
            Get
                Return Me.bankaccountidField
            End Get
            Set
                Me.bankaccountidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property checkno() As String
            Get
                Return Me.checknoField
            End Get
            Set
                Me.checknoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class creditcard
        
        ''' <summary>
        ''' Single member, written as one creditcardid child element.
        ''' </summary>
        Private creditcardidField As String
        
        '''<remarks/>
        Public Property creditcardid() As String
            Get
                Return Me.creditcardidField
            End Get
            Set
                Me.creditcardidField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class eft
        
        ''' <summary>
        ''' Single member, so the eft root holds only a documentno element.
        ''' </summary>
        Private documentnoField As String
        
        '''<remarks/>
        Public Property documentno() As String
            Get
                Return Me.documentnoField
            End Get
            Set
                Me.documentnoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class expenses
        
        ''' <summary>
        ''' Flattened: each expense entry becomes a sibling expense element directly under the
        ''' expenses root.
        ''' </summary>
        Private expenseField() As expense
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expense")>  _
        Public Property expense() As expense()
            Get
                Return Me.expenseField
            End Get
            Set
                Me.expenseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class gltransaction
        
        ''' <summary>
        ''' journalid, description and sourceentity are text, while datecreated and
        ''' gltransactionentries are nested objects written as child elements with their own
        ''' structure.
        ''' </summary>
        Private journalidField As String
        
        ''' <summary>
        ''' Typed as datecreated, so the date's layout comes from that class rather than from a
        ''' formatted string here.
        ''' </summary>
        Private datecreatedField As datecreated
        
        Private descriptionField As String
        
        Private sourceentityField As String
        
        ''' <summary>
        ''' A single nested object rather than an array; the list of entries itself lives inside
        ''' gltransactionentries.
        ''' </summary>
        Private gltransactionentriesField As gltransactionentries
        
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
        Public Property sourceentity() As String
            Get
                Return Me.sourceentityField
            End Get
            Set
                Me.sourceentityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gltransactionentries() As gltransactionentries
            Get
                Return Me.gltransactionentriesField
            End Get
            Set
                Me.gltransactionentriesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class statgltransactionentries
        
        ''' <summary>
        ''' Flattened glentry elements, written directly under the statgltransactionentries root.
        ''' </summary>
        Private glentryField() As glentry
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("glentry")>  _
        Public Property glentry() As glentry()
            Get
                Return Me.glentryField
            End Get
            Set
                Me.glentryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class ictransitems
        
        ''' <summary>
        ''' Flattened ictransitem elements, one per array entry, with no wrapper.
        ''' </summary>
        Private ictransitemField() As ictransitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ictransitem")>  _
        Public Property ictransitem() As ictransitem()
            Get
                Return Me.ictransitemField
            End Get
            Set
                Me.ictransitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class invoiceitems
        
        ''' <summary>
        ''' Flattened lineitem elements under invoiceitems, the same shape as billitems.
        ''' </summary>
        Private lineitemField() As lineitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
        Public Property lineitem() As lineitem()
            Get
                Return Me.lineitemField
            End Get
            Set
                Me.lineitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class potransitems
        
        ''' <summary>
        ''' Flattened potransitem elements, one per entry.
        ''' </summary>
        Private potransitemField() As potransitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("potransitem")>  _
        Public Property potransitem() As potransitem()
            Get
                Return Me.potransitemField
            End Get
            Set
                Me.potransitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class sotransitems
        
        ''' <summary>
        ''' Flattened sotransitem elements, one per entry.
        ''' </summary>
        Private sotransitemField() As sotransitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("sotransitem")>  _
        Public Property sotransitem() As sotransitem()
            Get
                Return Me.sotransitemField
            End Get
            Set
                Me.sotransitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class recursotransitems
        
        ''' <summary>
        ''' Flattened recursotransitem elements, one per entry.
        ''' </summary>
        Private recursotransitemField() As recursotransitem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("recursotransitem")>  _
        Public Property recursotransitem() As recursotransitem()
            Get
                Return Me.recursotransitemField
            End Get
            Set
                Me.recursotransitemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class itemdetails
        
        ''' <summary>
        ''' Flattened itemdetail elements, one per entry.
        ''' </summary>
        Private itemdetailField() As itemdetail
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("itemdetail")>  _
        Public Property itemdetail() As itemdetail()
            Get
                Return Me.itemdetailField
            End Get
            Set
                Me.itemdetailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class offset
        
        ''' <summary>
        ''' Holds the text of one of two alternative elements, accountlabel or glaccountno. The
        ''' string alone does not tell the serializer which of the two to write.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' Choice identifier for Item: when writing, the serializer reads it to pick the element
        ''' name, and when reading, it sets it to match the element found. Its enum members must
        ''' correspond to the element names listed on Item, and XmlIgnore keeps it out of the XML
        ''' itself.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType23
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                ' Setting Item does not change ItemElementName, so assign both together. A new
                ' instance starts at the enum's zero value and would otherwise be written under
                ' whichever element that value names.
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType23
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class online
        
        ''' <summary>
        ''' Two text elements, bankaccountid and notifyemail, and notifyemail is not checked for
        ''' format here.
        ''' </summary>
        Private bankaccountidField As String
        
        Private notifyemailField As String
        
        '''<remarks/>
        Public Property bankaccountid() As String
            Get
                Return Me.bankaccountidField
            End Get
            Set
                Me.bankaccountidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property notifyemail() As String
            Get
                Return Me.notifyemailField
            End Get
            Set
                Me.notifyemailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class updateapadjustmentitems
        
        ''' <summary>
        ''' A mixed list: each entry is written as lineitem or updatelineitem depending on its
        ''' runtime type, so the order and mix of entries are kept exactly as in the array. An entry
        ''' of any other type makes serialization throw, and after reading, each entry must be
        ''' type-tested before it is cast.
        ''' </summary>
        Private itemsField() As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem", GetType(lineitem)),  _
         System.Xml.Serialization.XmlElementAttribute("updatelineitem", GetType(updatelineitem))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                ' Stores the caller's array as it is. The types of the entries are only checked
                ' when the serializer runs.
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class updatearadjustmentitems
        
        ''' <summary>
        ''' The same mixed lineitem and updatelineitem list as updateapadjustmentitems, under a
        ''' different root name.
        ''' </summary>
        Private itemsField() As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem", GetType(lineitem)),  _
         System.Xml.Serialization.XmlElementAttribute("updatelineitem", GetType(updatelineitem))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class updatebillitems
        
        ''' <summary>
        ''' A mixed lineitem and updatelineitem list; for example, an array holding a lineitem
        ''' followed by an updatelineitem writes a lineitem element and then an updatelineitem
        ''' element.
        ''' </summary>
        Private itemsField() As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineitem", GetType(lineitem)),  _
         System.Xml.Serialization.XmlElementAttribute("updatelineitem", GetType(updatelineitem))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class updateexpenses
        
        ''' <summary>
        ''' A mixed list of expense and updateexpense entries, with the element chosen by runtime
        ''' type. Because the array is typed Object, nothing stops a wrong type being stored, and
        ''' the mistake surfaces only when serializing.
        ''' </summary>
        Private itemsField() As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expense", GetType(expense)),  _
         System.Xml.Serialization.XmlElementAttribute("updateexpense", GetType(updateexpense))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class expenseadjustments
        
        ''' <summary>
        ''' Flattened expenseadjustment elements, written directly under the expenseadjustments
        ''' root.
        ''' </summary>
        Private expenseadjustmentField() As expenseadjustment
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expenseadjustment")>  _
        Public Property expenseadjustment() As expenseadjustment()
            Get
                Return Me.expenseadjustmentField
            End Get
            Set
                Me.expenseadjustmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class updateexpenseadjustments
        
        ''' <summary>
        ''' Mixed expenseadjustment and updateexpenseadjustment entries, chosen by runtime type;
        ''' when reading, check each entry with TypeOf before casting it.
        ''' </summary>
        Private itemsField() As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expenseadjustment", GetType(expenseadjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("updateexpenseadjustment", GetType(updateexpenseadjustment))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
End Namespace
