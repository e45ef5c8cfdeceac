' Holds plain data classes that XmlSerializer maps to XML. Each class becomes a root element named
' after the class, in no namespace. Each single-valued property becomes a child element, each
' array property a wrapper element with one child per entry, and each key or external property an
' attribute on the root. The classes share no state and need no call order: a caller fills the
' properties, then serializing walks them in declaration order. Three classes carry an Object
' array whose entries take their element name from their runtime type, so only the listed types
' may go there. Each update class declares the same child elements as its create counterpart and
' adds a key attribute.
Imports System.Xml.Serialization

Namespace API30

    ''' <summary>
    ''' XmlRoot with an empty Namespace and no ElementName makes the root element create_task in no
    ''' namespace, and AnonymousType marks the type as anonymous in schema terms. No constructor is
    ''' declared, so VB supplies the public parameterless one that XmlSerializer needs to build
    ''' instances. Adding a constructor with parameters without also keeping a parameterless one
    ''' would stop the serializer from handling this class. Serializable only affects runtime
    ''' serialization, and DesignerCategory code keeps Visual Studio in code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_task

        ''' <summary>
        ''' Every backing field starts at its type's default value and changes only through its
        ''' property, which stores what it is given without checks. Any rule about which elements
        ''' must be present therefore has to be enforced by the caller before serializing.
        ''' </summary>
        Private tasknameField As taskname

        Private projectidField As projectid

        Private pbegindateField As pbegindate

        Private penddateField As penddate

        Private itemidField As itemid

        Private billableField As billable

        Private taskdescriptionField As taskdescription

        Private ismilestoneField As ismilestone

        Private utilizedField As utilized

        Private priorityField As priority

        Private tasknoField As taskno

        Private taskstatusField As taskstatus

        Private parenttasknameField As parenttaskname

        Private budgetqtyField As budgetqty

        Private estqtyField As estqty

        ''' <summary>
        ''' Held as an array, so a caller builds the complete resource list first. There is no add
        ''' method, and assigning the property replaces every entry at once.
        ''' </summary>
        Private taskresourcesField() As employeeid

        Private customfieldsField() As customfield

        ''' <summary>
        ''' No XmlElement attribute overrides the mapping, so the property name, not the name of its
        ''' type, becomes the child element name taskname. Children are written in the order the
        ''' properties are declared, so moving a property here moves its element in the output.
        ''' </summary>
        Public Property taskname() As taskname
            Get
                Return Me.tasknameField
            End Get
            Set(ByVal value As taskname)
                Me.tasknameField = value
            End Set
        End Property

        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        Public Property pbegindate() As pbegindate
            Get
                Return Me.pbegindateField
            End Get
            Set(ByVal value As pbegindate)
                Me.pbegindateField = value
            End Set
        End Property

        Public Property penddate() As penddate
            Get
                Return Me.penddateField
            End Get
            Set(ByVal value As penddate)
                Me.penddateField = value
            End Set
        End Property

        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
            End Set
        End Property

        Public Property taskdescription() As taskdescription
            Get
                Return Me.taskdescriptionField
            End Get
            Set(ByVal value As taskdescription)
                Me.taskdescriptionField = value
            End Set
        End Property

        Public Property ismilestone() As ismilestone
            Get
                Return Me.ismilestoneField
            End Get
            Set(ByVal value As ismilestone)
                Me.ismilestoneField = value
            End Set
        End Property

        Public Property utilized() As utilized
            Get
                Return Me.utilizedField
            End Get
            Set(ByVal value As utilized)
                Me.utilizedField = value
            End Set
        End Property

        Public Property priority() As priority
            Get
                Return Me.priorityField
            End Get
            Set(ByVal value As priority)
                Me.priorityField = value
            End Set
        End Property

        Public Property taskno() As taskno
            Get
                Return Me.tasknoField
            End Get
            Set(ByVal value As taskno)
                Me.tasknoField = value
            End Set
        End Property

        Public Property taskstatus() As taskstatus
            Get
                Return Me.taskstatusField
            End Get
            Set(ByVal value As taskstatus)
                Me.taskstatusField = value
            End Set
        End Property

        Public Property parenttaskname() As parenttaskname
            Get
                Return Me.parenttasknameField
            End Get
            Set(ByVal value As parenttaskname)
                Me.parenttasknameField = value
            End Set
        End Property

        Public Property budgetqty() As budgetqty
            Get
                Return Me.budgetqtyField
            End Get
            Set(ByVal value As budgetqty)
                Me.budgetqtyField = value
            End Set
        End Property

        Public Property estqty() As estqty
            Get
                Return Me.estqtyField
            End Get
            Set(ByVal value As estqty)
                Me.estqtyField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem makes taskresources a wrapper element with one employeeid child per entry.
        ''' Three entries give a taskresources element holding three employeeid elements. A
        ''' zero-length array still writes an empty taskresources element, and Nothing writes no
        ''' wrapper at all. IsNullable False means a Nothing entry is skipped instead of being
        ''' written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("employeeid", IsNullable:=False)>
        Public Property taskresources() As employeeid()
            Get
                ' Returns the stored array itself, not a copy, so assigning an entry through the
                ' result changes what this object serializes.
                Return Me.taskresourcesField
            End Get
            Set(ByVal value As employeeid())
                ' Keeps the caller's array reference without copying, so later edits the caller
                ' makes to that array also show up in this object's XML.
                Me.taskresourcesField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper pattern as taskresources. Each non-Nothing entry becomes one customfield
        ''' element inside customfields, and the wrapper comes after taskresources because of
        ''' declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Declares the same seventeen child elements as create_task, in the same order, plus a key
    ''' attribute, and the root element here is update_task. The two classes share no base type, so
    ''' a property meant for both has to be added to each by hand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_task

        Private tasknameField As taskname

        Private projectidField As projectid

        Private pbegindateField As pbegindate

        Private penddateField As penddate

        Private itemidField As itemid

        Private billableField As billable

        Private taskdescriptionField As taskdescription

        Private ismilestoneField As ismilestone

        Private utilizedField As utilized

        Private priorityField As priority

        Private tasknoField As taskno

        Private taskstatusField As taskstatus

        Private parenttasknameField As parenttaskname

        Private budgetqtyField As budgetqty

        Private estqtyField As estqty

        Private taskresourcesField() As employeeid

        Private customfieldsField() As customfield

        ''' <summary>
        ''' A plain String rather than a wrapper type, because it is written as an XML attribute and
        ''' attributes can carry only simple text.
        ''' </summary>
        Private keyField As String

        Public Property taskname() As taskname
            Get
                Return Me.tasknameField
            End Get
            Set(ByVal value As taskname)
                Me.tasknameField = value
            End Set
        End Property

        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        Public Property pbegindate() As pbegindate
            Get
                Return Me.pbegindateField
            End Get
            Set(ByVal value As pbegindate)
                Me.pbegindateField = value
            End Set
        End Property

        Public Property penddate() As penddate
            Get
                Return Me.penddateField
            End Get
            Set(ByVal value As penddate)
                Me.penddateField = value
            End Set
        End Property

        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
            End Set
        End Property

        Public Property taskdescription() As taskdescription
            Get
                Return Me.taskdescriptionField
            End Get
            Set(ByVal value As taskdescription)
                Me.taskdescriptionField = value
            End Set
        End Property

        Public Property ismilestone() As ismilestone
            Get
                Return Me.ismilestoneField
            End Get
            Set(ByVal value As ismilestone)
                Me.ismilestoneField = value
            End Set
        End Property

        Public Property utilized() As utilized
            Get
                Return Me.utilizedField
            End Get
            Set(ByVal value As utilized)
                Me.utilizedField = value
            End Set
        End Property

        Public Property priority() As priority
            Get
                Return Me.priorityField
            End Get
            Set(ByVal value As priority)
                Me.priorityField = value
            End Set
        End Property

        Public Property taskno() As taskno
            Get
                Return Me.tasknoField
            End Get
            Set(ByVal value As taskno)
                Me.tasknoField = value
            End Set
        End Property

        Public Property taskstatus() As taskstatus
            Get
                Return Me.taskstatusField
            End Get
            Set(ByVal value As taskstatus)
                Me.taskstatusField = value
            End Set
        End Property

        Public Property parenttaskname() As parenttaskname
            Get
                Return Me.parenttasknameField
            End Get
            Set(ByVal value As parenttaskname)
                Me.parenttasknameField = value
            End Set
        End Property

        Public Property budgetqty() As budgetqty
            Get
                Return Me.budgetqtyField
            End Get
            Set(ByVal value As budgetqty)
                Me.budgetqtyField = value
            End Set
        End Property

        Public Property estqty() As estqty
            Get
                Return Me.estqtyField
            End Get
            Set(ByVal value As estqty)
                Me.estqtyField = value
            End Set
        End Property

        ''' <summary>
        ''' Same list mapping as create_task: an empty array gives an empty taskresources element,
        ''' while Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("employeeid", IsNullable:=False)>
        Public Property taskresources() As employeeid()
            Get
                Return Me.taskresourcesField
            End Get
            Set(ByVal value As employeeid())
                Me.taskresourcesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute writes key on the update_task root element itself rather than as a child.
        ''' For example, setting key to K yields an update_task start tag carrying key equal to K,
        ''' with the seventeen children unchanged beneath it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                ' Returns Nothing until a key is assigned; a Nothing key leaves the attribute out
                ' of the XML entirely rather than writing an empty value.
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element create_timesheet. The employeeid, begindate and timesheetdescription children
    ''' come first, in that order, followed by the timesheetitems wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_timesheet

        ''' <summary>
        ''' A single employeeid element here, whereas create_task uses employeeid as the entry type
        ''' of its taskresources list, so the same type serves both shapes.
        ''' </summary>
        Private employeeidField As employeeid

        Private begindateField As begindate

        Private timesheetdescriptionField As timesheetdescription

        ''' <summary>
        ''' Jagged array: each entry of the outer array is itself an array of timesheetitem, and the
        ''' property's mapping treats each inner array as one unit.
        ''' </summary>
        Private timesheetitemsField()() As timesheetitem

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        Public Property begindate() As begindate
            Get
                Return Me.begindateField
            End Get
            Set(ByVal value As begindate)
                Me.begindateField = value
            End Set
        End Property

        Public Property timesheetdescription() As timesheetdescription
            Get
                Return Me.timesheetdescriptionField
            End Get
            Set(ByVal value As timesheetdescription)
                Me.timesheetdescriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' GetType(timesheetitem()) declares that the outer entries are arrays, matching the jagged
        ''' field, and each outer entry is written under the element name timesheetitem. Two inner
        ''' arrays therefore give two timesheetitem elements inside the timesheetitems wrapper, and
        ''' a Nothing inner array is skipped because IsNullable is False.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("timesheetitem", GetType(timesheetitem()), IsNullable:=False)>
        Public Property timesheetitems() As timesheetitem()()
            Get
                Return Me.timesheetitemsField
            End Get
            Set(ByVal value As timesheetitem()())
                ' Stores the outer array by reference, and the inner arrays inside it stay shared
                ' with the caller too, so edits at either level after assignment change the
                ' serialized output.
                Me.timesheetitemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors create_timesheet's four children in the same order and adds a key attribute on the
    ''' update_timesheet root. As with the task pair, the two classes must be kept in step by hand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_timesheet

        Private employeeidField As employeeid

        Private begindateField As begindate

        Private timesheetdescriptionField As timesheetdescription

        Private timesheetitemsField()() As timesheetitem

        ''' <summary>
        ''' String backing for the key attribute; it stays Nothing, and so the attribute stays
        ''' absent, until a value is assigned.
        ''' </summary>
        Private keyField As String

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        Public Property begindate() As begindate
            Get
                Return Me.begindateField
            End Get
            Set(ByVal value As begindate)
                Me.begindateField = value
            End Set
        End Property

        Public Property timesheetdescription() As timesheetdescription
            Get
                Return Me.timesheetdescriptionField
            End Get
            Set(ByVal value As timesheetdescription)
                Me.timesheetdescriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("timesheetitem", GetType(timesheetitem()), IsNullable:=False)>
        Public Property timesheetitems() As timesheetitem()()
            Get
                Return Me.timesheetitemsField
            End Get
            Set(ByVal value As timesheetitem()())
                Me.timesheetitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute of update_timesheet; child elements are unaffected by it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element create_stkittransaction with nine children, in order: transactiontype,
    ''' datecreated, createdfrom, documentno, referenceno, message, externalid, customfields,
    ''' stkittransitems. Unlike create_ictransaction it declares no basecurr and no subtotals list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_stkittransaction

        Private transactiontypeField As transactiontype

        Private datecreatedField As datecreated

        Private createdfromField As createdfrom

        Private documentnoField As documentno

        Private referencenoField As referenceno

        Private messageField As message

        Private externalidField As externalid

        ''' <summary>
        ''' Array of customfield entries; reassigning the property replaces the whole set.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' A single object rather than an array, so the content of the stkittransitems element
        ''' comes from the stkittransitems type itself and not from an XmlArrayItem mapping as on
        ''' the other transaction classes.
        ''' </summary>
        Private stkittransitemsField As stkittransitems

        Public Property transactiontype() As transactiontype
            Get
                Return Me.transactiontypeField
            End Get
            Set(ByVal value As transactiontype)
                Me.transactiontypeField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        Public Property createdfrom() As createdfrom
            Get
                Return Me.createdfromField
            End Get
            Set(ByVal value As createdfrom)
                Me.createdfromField = value
            End Set
        End Property

        Public Property documentno() As documentno
            Get
                Return Me.documentnoField
            End Get
            Set(ByVal value As documentno)
                Me.documentnoField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                Me.messageField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        ''' <summary>
        ''' customfields is written before stkittransitems because of declaration order; a
        ''' zero-length array still yields an empty customfields element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' When this is Nothing no stkittransitems element is written, so the XML then ends after
        ''' customfields or whichever earlier element was set.
        ''' </summary>
        Public Property stkittransitems() As stkittransitems
            Get
                Return Me.stkittransitemsField
            End Get
            Set(ByVal value As stkittransitems)
                Me.stkittransitemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shares its first seven children with create_stkittransaction, then adds basecurr after
    ''' externalid and ends with three wrapper lists: customfields, ictransitems and subtotals. That
    ''' makes eleven child elements on the create_ictransaction root.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_ictransaction

        Private transactiontypeField As transactiontype

        Private datecreatedField As datecreated

        Private createdfromField As createdfrom

        Private documentnoField As documentno

        Private referencenoField As referenceno

        Private messageField As message

        Private externalidField As externalid

        ''' <summary>
        ''' basecurr is declared after externalid, so its element is written between externalid and
        ''' customfields.
        ''' </summary>
        Private basecurrField As basecurr

        Private customfieldsField() As customfield

        ''' <summary>
        ''' An array of line entries, unlike the single stkittransitems object in
        ''' create_stkittransaction.
        ''' </summary>
        Private ictransitemsField() As ictransitem

        Private subtotalsField() As subtotal

        Public Property transactiontype() As transactiontype
            Get
                Return Me.transactiontypeField
            End Get
            Set(ByVal value As transactiontype)
                Me.transactiontypeField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        Public Property createdfrom() As createdfrom
            Get
                Return Me.createdfromField
            End Get
            Set(ByVal value As createdfrom)
                Me.createdfromField = value
            End Set
        End Property

        Public Property documentno() As documentno
            Get
                Return Me.documentnoField
            End Get
            Set(ByVal value As documentno)
                Me.documentnoField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                Me.messageField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set(ByVal value As basecurr)
                Me.basecurrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' With two ictransitem entries the ictransitems wrapper holds two ictransitem elements in
        ''' array order. Reordering the array reorders the lines in the XML, and a Nothing entry is
        ''' skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ictransitem", IsNullable:=False)>
        Public Property ictransitems() As ictransitem()
            Get
                Return Me.ictransitemsField
            End Get
            Set(ByVal value As ictransitem())
                Me.ictransitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' subtotals follows ictransitems in the output; leaving it Nothing omits the wrapper,
        ''' while an empty array writes an empty subtotals element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set(ByVal value As subtotal())
                Me.subtotalsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element create_potransaction with twenty declared properties. One of them, Items, may
    ''' produce any number of elements, so the child count varies. Vendor-side fields such as
    ''' vendorid, vendordocno, returnto and payto appear here in place of the customer and address
    ''' fields of create_sotransaction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_potransaction

        Private transactiontypeField As transactiontype

        Private datecreatedField As datecreated

        Private createdfromField As createdfrom

        ''' <summary>
        ''' vendorid is declared fourth, between createdfrom and documentno, and the XML keeps that
        ''' position.
        ''' </summary>
        Private vendoridField As vendorid

        Private documentnoField As documentno

        Private referencenoField As referenceno

        Private vendordocnoField As vendordocno

        Private termnameField As termname

        Private datedueField As datedue

        Private messageField As message

        Private shippingmethodField As shippingmethod

        Private returntoField As returnto

        Private paytoField As payto

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' Holds a mix of exchrate, exchratedate and exchratetype objects. Their elements appear
        ''' between currency and customfields, in array order.
        ''' </summary>
        Private itemsField() As Object

        Private customfieldsField() As customfield

        Private potransitemsField() As potransitem

        Private subtotalsField() As subtotal

        Public Property transactiontype() As transactiontype
            Get
                Return Me.transactiontypeField
            End Get
            Set(ByVal value As transactiontype)
                Me.transactiontypeField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        Public Property createdfrom() As createdfrom
            Get
                Return Me.createdfromField
            End Get
            Set(ByVal value As createdfrom)
                Me.createdfromField = value
            End Set
        End Property

        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        Public Property documentno() As documentno
            Get
                Return Me.documentnoField
            End Get
            Set(ByVal value As documentno)
                Me.documentnoField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
            End Set
        End Property

        Public Property vendordocno() As vendordocno
            Get
                Return Me.vendordocnoField
            End Get
            Set(ByVal value As vendordocno)
                Me.vendordocnoField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set(ByVal value As datedue)
                Me.datedueField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                Me.messageField = value
            End Set
        End Property

        Public Property shippingmethod() As shippingmethod
            Get
                Return Me.shippingmethodField
            End Get
            Set(ByVal value As shippingmethod)
                Me.shippingmethodField = value
            End Set
        End Property

        Public Property returnto() As returnto
            Get
                Return Me.returntoField
            End Get
            Set(ByVal value As returnto)
                Me.returntoField = value
            End Set
        End Property

        Public Property payto() As payto
            Get
                Return Me.paytoField
            End Get
            Set(ByVal value As payto)
                Me.paytoField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set(ByVal value As basecurr)
                Me.basecurrField = value
            End Set
        End Property

        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' The runtime type of each entry picks its element name, and no wrapper element is
        ''' written. For example, Items holding an exchratedate then an exchrate writes an
        ''' exchratedate element followed by an exchrate element. Each type may appear any number of
        ''' times, since nothing here limits counts. An entry of any other type makes serialization
        ''' fail with InvalidOperationException, and reading XML back fills the array in document
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),
        System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
        System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>
        Public Property Items() As Object()
            Get
                ' Items is Nothing until assigned, and a Nothing array writes no exchange-rate
                ' elements at all.
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Line entries are written in array order inside the potransitems wrapper, before
        ''' subtotals.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("potransitem", IsNullable:=False)>
        Public Property potransitems() As potransitem()
            Get
                Return Me.potransitemsField
            End Get
            Set(ByVal value As potransitem())
                Me.potransitemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set(ByVal value As subtotal())
                Me.subtotalsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element create_sotransaction. It has the customer-side counterparts of
    ''' create_potransaction's fields: customerid, origdocdate, shipto and billto. It has no
    ''' vendordocno, returnto or payto, and it adds vsoepricelist between the exchange-rate Items
    ''' and customfields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_sotransaction

        Private transactiontypeField As transactiontype

        Private datecreatedField As datecreated

        Private createdfromField As createdfrom

        Private customeridField As customerid

        Private documentnoField As documentno

        ''' <summary>
        ''' origdocdate sits between documentno and referenceno in declaration order and so in the
        ''' XML.
        ''' </summary>
        Private origdocdateField As origdocdate

        Private referencenoField As referenceno

        Private termnameField As termname

        Private datedueField As datedue

        Private messageField As message

        Private shippingmethodField As shippingmethod

        Private shiptoField As shipto

        Private billtoField As billto

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' The same three-way exchange-rate choice as create_potransaction, with entries written in
        ''' array order after currency.
        ''' </summary>
        Private itemsField() As Object

        Private vsoepricelistField As vsoepricelist

        Private customfieldsField() As customfield

        Private sotransitemsField() As sotransitem

        Private subtotalsField() As subtotal

        Public Property transactiontype() As transactiontype
            Get
                Return Me.transactiontypeField
            End Get
            Set(ByVal value As transactiontype)
                Me.transactiontypeField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        Public Property createdfrom() As createdfrom
            Get
                Return Me.createdfromField
            End Get
            Set(ByVal value As createdfrom)
                Me.createdfromField = value
            End Set
        End Property

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        Public Property documentno() As documentno
            Get
                Return Me.documentnoField
            End Get
            Set(ByVal value As documentno)
                Me.documentnoField = value
            End Set
        End Property

        Public Property origdocdate() As origdocdate
            Get
                Return Me.origdocdateField
            End Get
            Set(ByVal value As origdocdate)
                Me.origdocdateField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set(ByVal value As datedue)
                Me.datedueField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                Me.messageField = value
            End Set
        End Property

        Public Property shippingmethod() As shippingmethod
            Get
                Return Me.shippingmethodField
            End Get
            Set(ByVal value As shippingmethod)
                Me.shippingmethodField = value
            End Set
        End Property

        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set(ByVal value As shipto)
                Me.shiptoField = value
            End Set
        End Property

        Public Property billto() As billto
            Get
                Return Me.billtoField
            End Get
            Set(ByVal value As billto)
                Me.billtoField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set(ByVal value As basecurr)
                Me.basecurrField = value
            End Set
        End Property

        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Element names follow each entry's runtime type, exactly as in create_potransaction. An
        ''' entry of an unlisted type causes an InvalidOperationException when serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),
        System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
        System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared after Items, so its element follows any exchange-rate elements and precedes
        ''' customfields.
        ''' </summary>
        Public Property vsoepricelist() As vsoepricelist
            Get
                Return Me.vsoepricelistField
            End Get
            Set(ByVal value As vsoepricelist)
                Me.vsoepricelistField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Each sotransitem entry becomes one sotransitem element inside sotransitems; a
        ''' zero-length array gives an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sotransitem", IsNullable:=False)>
        Public Property sotransitems() As sotransitem()
            Get
                Return Me.sotransitemsField
            End Get
            Set(ByVal value As sotransitem())
                Me.sotransitemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set(ByVal value As subtotal())
                Me.subtotalsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element create_recursotransaction. It has no datecreated, createdfrom or documentno,
    ''' and it adds contractid and contractdesc after message. It carries exchratetype as a typed
    ''' property instead of an Object choice array. The schedule elements startdate, ending,
    ''' modenew, interval, eom, status and docstatus come after subtotals, in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_recursotransaction

        Private transactiontypeField As transactiontype

        Private customeridField As customerid

        Private referencenoField As referenceno

        Private termnameField As termname

        Private messageField As message

        Private contractidField As contractid

        Private contractdescField As contractdesc

        Private shippingmethodField As shippingmethod

        Private shiptoField As shipto

        Private billtoField As billto

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' A single typed property, so at most one exchratetype element is written, and there is no
        ''' slot for exchrate or exchratedate as in the other sales and purchase classes.
        ''' </summary>
        Private exchratetypeField As exchratetype

        Private customfieldsField() As customfield

        Private recursotransitemsField() As recursotransitem

        Private subtotalsField() As subtotal

        ''' <summary>
        ''' Declared after subtotalsField, so the schedule elements starting here are written after
        ''' the line lists, not with the header fields.
        ''' </summary>
        Private startdateField As startdate

        Private endingField As ending

        Private modenewField As modenew

        Private intervalField As interval

        Private eomField As eom

        Private statusField As status

        Private docstatusField As docstatus

        Public Property transactiontype() As transactiontype
            Get
                Return Me.transactiontypeField
            End Get
            Set(ByVal value As transactiontype)
                Me.transactiontypeField = value
            End Set
        End Property

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                Me.messageField = value
            End Set
        End Property

        Public Property contractid() As contractid
            Get
                Return Me.contractidField
            End Get
            Set(ByVal value As contractid)
                Me.contractidField = value
            End Set
        End Property

        Public Property contractdesc() As contractdesc
            Get
                Return Me.contractdescField
            End Get
            Set(ByVal value As contractdesc)
                Me.contractdescField = value
            End Set
        End Property

        Public Property shippingmethod() As shippingmethod
            Get
                Return Me.shippingmethodField
            End Get
            Set(ByVal value As shippingmethod)
                Me.shippingmethodField = value
            End Set
        End Property

        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set(ByVal value As shipto)
                Me.shiptoField = value
            End Set
        End Property

        Public Property billto() As billto
            Get
                Return Me.billtoField
            End Get
            Set(ByVal value As billto)
                Me.billtoField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set(ByVal value As basecurr)
                Me.basecurrField = value
            End Set
        End Property

        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Written between currency and customfields; Nothing leaves it out.
        ''' </summary>
        Public Property exchratetype() As exchratetype
            Get
                Return Me.exchratetypeField
            End Get
            Set(ByVal value As exchratetype)
                Me.exchratetypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' recursotransitem entries are written in array order inside recursotransitems, before
        ''' subtotals.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recursotransitem", IsNullable:=False)>
        Public Property recursotransitems() As recursotransitem()
            Get
                Return Me.recursotransitemsField
            End Get
            Set(ByVal value As recursotransitem())
                Me.recursotransitemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set(ByVal value As subtotal())
                Me.subtotalsField = value
            End Set
        End Property

        ''' <summary>
        ''' The same startdate type is also one of the choice entries in get_salestotals.Items,
        ''' where it is written only if placed in that array.
        ''' </summary>
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set(ByVal value As startdate)
                Me.startdateField = value
            End Set
        End Property

        Public Property ending() As ending
            Get
                Return Me.endingField
            End Get
            Set(ByVal value As ending)
                Me.endingField = value
            End Set
        End Property

        Public Property modenew() As modenew
            Get
                Return Me.modenewField
            End Get
            Set(ByVal value As modenew)
                Me.modenewField = value
            End Set
        End Property

        Public Property interval() As interval
            Get
                Return Me.intervalField
            End Get
            Set(ByVal value As interval)
                Me.intervalField = value
            End Set
        End Property

        Public Property eom() As eom
            Get
                Return Me.eomField
            End Get
            Set(ByVal value As eom)
                Me.eomField = value
            End Set
        End Property

        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set(ByVal value As status)
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' docstatus is the last declared property, so its element closes the
        ''' create_recursotransaction content.
        ''' </summary>
        Public Property docstatus() As docstatus
            Get
                Return Me.docstatusField
            End Get
            Set(ByVal value As docstatus)
                Me.docstatusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element get_salestotals, with a customerid child followed by whatever date or period
    ''' elements the Items array holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class get_salestotals

        Private customeridField As customerid

        ''' <summary>
        ''' Holds any mix of enddate, reportingperiodname and startdate objects. Nothing here checks
        ''' which combination is given or how many of each.
        ''' </summary>
        Private itemsField() As Object

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        ''' <summary>
        ''' The runtime type of each entry selects the element name, with no wrapper. For example,
        ''' Items holding a startdate then an enddate writes startdate before enddate, and swapping
        ''' them in the array swaps them in the XML. Any other type fails at serialization with
        ''' InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),
        System.Xml.Serialization.XmlElementAttribute("reportingperiodname", GetType(reportingperiodname)),
        System.Xml.Serialization.XmlElementAttribute("startdate", GetType(startdate))>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root element delete_sotransaction with no child elements at all: its content is only the key
    ''' and external attributes on the root.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_sotransaction

        ''' <summary>
        ''' String backing for the key attribute; when it is Nothing the root element carries no
        ''' key.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' The brackets escape the VB keyword False so that the enum member named false can be
        ''' referenced. The initializer gives every new instance that value before any property is
        ''' set.
        ''' </summary>
        Private externalField As delete_sotransactionExternal = delete_sotransactionExternal.[false]

        ''' <summary>
        ''' Written as an attribute of delete_sotransaction, and omitted while Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValueAttribute tells XmlSerializer to leave the external attribute out whenever
        ''' the property equals the declared default, and to write it otherwise. Changing either the
        ''' default or the field's initial value therefore changes whether a freshly created
        ''' instance emits external.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),
        System.ComponentModel.DefaultValueAttribute(1)>
        Public Property external() As delete_sotransactionExternal
            Get
                ' Returns the initialized value until a caller assigns another enum member.
                Return Me.externalField
            End Get
            Set(ByVal value As delete_sotransactionExternal)
                Me.externalField = value
            End Set
        End Property
    End Class

End Namespace
