' Maps create, update and delete request elements for employees, contacts, departments, glbook
' records and glbook link records onto classes that XmlSerializer turns into XML and back. Each
' class is a root element in no namespace, named after the class; plain properties become child
' elements and properties marked XmlAttribute become attributes on that root. Child values are
' objects of other element classes in this namespace, so a caller builds those objects first and
' assigns them, and a child left as Nothing is not written at all. Create classes carry the record
' identifier as a child element, while most update and delete classes carry it as a string
' attribute.
Imports System.Xml.Serialization

Namespace API30

    ''' <summary>
    ''' The same attribute set sits on every class below: XmlRoot with an empty namespace makes the
    ''' class name the unqualified root element name, and AnonymousType marks the type as having no
    ''' named schema type of its own. update_employee carries employeeid as an attribute rather than
    ''' a child element, and only the child properties a caller assigns appear in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_employee

        ''' <summary>
        ''' Each child element is an object of its own element class. In practice the serializer
        ''' writes child elements in the order the properties are declared, so moving a property can
        ''' change where its element appears in the XML.
        ''' </summary>
        Public Property ssn() As ssn

        Public Property title() As title

        Public Property locationid() As locationid

        Public Property departmentid() As departmentid

        Public Property supervisorid() As supervisorid

        Public Property birthdate() As birthdate

        Public Property startdate() As startdate

        Public Property enddate() As enddate

        Public Property terminationtype() As terminationtype

        Public Property employeetype() As employeetype

        Public Property gender() As gender

        Public Property status() As status

        Public Property currency() As currency

        Public Property name1099() As name1099

        Public Property form1099type() As form1099type

        Public Property form1099box() As form1099box

        Public Property personalinfo() As personalinfo

        ''' <summary>
        ''' XmlArrayItem makes contactlist a wrapper element holding one contactitem element per
        ''' array entry. A Nothing array omits the wrapper entirely, while an empty array still
        ''' produces an empty contactlist element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=False)>
        Public Property contactlist() As contactitem()

        ''' <summary>
        ''' employeeid is a plain string written as an attribute of update_employee; when it is
        ''' Nothing the attribute is simply left out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property employeeid() As String

        ''' <summary>
        ''' The DefaultValue matches the initializer, so XmlSerializer writes set_nulls only after
        ''' it has been changed from [false]. When reading, a missing attribute leaves the
        ''' initializer's [false] in place. The brackets are required because False is a VB keyword.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_employeeSet_nulls.[false])>
        Public Property set_nulls() As update_employeeSet_nulls = update_employeeSet_nulls.[false]

        ''' <summary>
        ''' externalkey follows the same rule. For example, a new update_employee whose externalkey
        ''' is never touched serializes with no externalkey attribute, but setting it to another
        ''' member of update_employeeExternalkey makes the attribute appear.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_employeeExternalkey.[false])>
        Public Property externalkey() As update_employeeExternalkey = update_employeeExternalkey.[false]
    End Class

    ''' <summary>
    ''' Here contactname is a child element object. In update_contact and delete_contact it is
    ''' instead a plain string attribute, so the same value is supplied in a different form
    ''' depending on the request class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_contact

        Public Property contactname() As contactname

        Public Property printas() As printas

        Public Property companyname() As companyname

        Public Property taxable() As taxable

        Public Property taxgroup() As taxgroup

        Public Property prefix() As prefix

        Public Property firstname() As firstname

        Public Property lastname() As lastname

        Public Property initial() As initial

        Public Property phone1() As phone1

        Public Property phone2() As phone2

        Public Property cellphone() As cellphone

        Public Property pager() As pager

        Public Property fax() As fax

        Public Property email1() As email1

        Public Property email2() As email2

        Public Property url1() As url1

        Public Property url2() As url2

        Public Property status() As status

        Public Property mailaddress() As mailaddress

        ''' <summary>
        ''' externalid exists only on create_contact among the contact classes, and it is the last
        ''' child element.
        ''' </summary>
        Public Property externalid() As externalid

        ''' <summary>
        ''' ignoreduplicates is left out of the XML while it holds [false]. Assigning another member
        ''' of create_contactIgnoreduplicates makes the serializer emit it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_contactIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_contactIgnoreduplicates = create_contactIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' update_contact has the same child fields as create_contact minus contactname and externalid.
    ''' contactname becomes an attribute, and set_nulls and externalkey are added.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_contact

        Public Property printas() As printas

        Public Property companyname() As companyname

        Public Property taxable() As taxable

        Public Property taxgroup() As taxgroup

        Public Property prefix() As prefix

        Public Property firstname() As firstname

        Public Property lastname() As lastname

        Public Property initial() As initial

        Public Property phone1() As phone1

        Public Property phone2() As phone2

        Public Property cellphone() As cellphone

        Public Property pager() As pager

        Public Property fax() As fax

        Public Property email1() As email1

        Public Property email2() As email2

        Public Property url1() As url1

        Public Property url2() As url2

        Public Property status() As status

        Public Property mailaddress() As mailaddress

        ''' <summary>
        ''' A Nothing contactname drops the attribute rather than writing an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property contactname() As String

        ''' <summary>
        ''' set_nulls and externalkey both start at [false] and are written only when changed. A
        ''' freshly built update_contact therefore serializes with contactname as its only
        ''' attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_contactSet_nulls.[false])> Public Property set_nulls() As update_contactSet_nulls = update_contactSet_nulls.[false]

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_contactExternalkey.[false])> Public Property externalkey() As update_contactExternalkey = update_contactExternalkey.[false]
    End Class

    ''' <summary>
    ''' delete_contact has no child elements, so it serializes as a bare element whose attributes
    ''' are contactname and, when not [false], externalkey.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_contact

        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property contactname() As String

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_contactExternalkey.[false])> Public Property externalkey() As delete_contactExternalkey = delete_contactExternalkey.[false]
    End Class

    ''' <summary>
    ''' create_department carries departmentid as a child element object; update_department and
    ''' delete_department carry it as a string attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_department

        Public Property departmentid() As departmentid

        Public Property title() As title

        Public Property parentid() As parentid

        Public Property supervisorid() As supervisorid

        Public Property status() As status

        Public Property externalid() As externalid

        ''' <summary>
        ''' customfields serializes as a wrapper element with one customfield child per entry.
        ''' Nothing omits the wrapper, and by declaration order the wrapper falls between externalid
        ''' and custtitle.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> Public Property customfields() As customfield()

        Public Property custtitle() As custtitle

        ''' <summary>
        ''' Omitted while [false], like every ignoreduplicates attribute in this namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_departmentIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_departmentIgnoreduplicates = create_departmentIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' update_department repeats the create_department children minus departmentid and externalid.
    ''' departmentid moves to an attribute, and set_nulls and externalkey are added.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_department

        Public Property title() As title

        Public Property parentid() As parentid

        Public Property supervisorid() As supervisorid

        Public Property status() As status

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> Public Property customfields() As customfield()

        Public Property custtitle() As custtitle

        ''' <summary>
        ''' Written as an attribute only when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property departmentid() As String

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_departmentSet_nulls.[false])> Public Property set_nulls() As update_departmentSet_nulls = update_departmentSet_nulls.[false]

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_departmentExternalkey.[false])> Public Property externalkey() As update_departmentExternalkey = update_departmentExternalkey.[false]
    End Class

    ''' <summary>
    ''' delete_department serializes as an element made only of attributes: departmentid and, when
    ''' changed from [false], externalkey.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_department

        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property departmentid() As String

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_departmentExternalkey.[false])> Public Property externalkey() As delete_departmentExternalkey = delete_departmentExternalkey.[false]
    End Class

    ''' <summary>
    ''' Every create_glbook field except ignoreduplicates is a child element object. bookid is an
    ''' element here but becomes a string attribute in update_glbook.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_glbook

        Public Property bookid() As bookid

        Public Property description() As description

        Public Property currency() As currency

        Public Property bookcontact() As bookcontact

        Public Property ctanetassetacct() As ctanetassetacct

        Public Property ctanetincomeacct() As ctanetincomeacct

        Public Property bookstatjournal() As bookstatjournal

        Public Property budgetheader() As budgetheader

        Public Property department() As department

        Public Property exchratetype() As exchratetype

        Public Property bstranmethod() As bstranmethod

        Public Property istranmethod() As istranmethod

        Public Property eename() As eename

        Public Property autoelimination() As autoelimination

        ''' <summary>
        ''' Left out of the output unless changed from [false].
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_glbookIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_glbookIgnoreduplicates = create_glbookIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' update_glbook exposes only description and bookcontact as children, so the other
    ''' create_glbook fields cannot be sent through this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class update_glbook

        Public Property description() As description

        Public Property bookcontact() As bookcontact

        ''' <summary>
        ''' bookid is a string attribute here, unlike the bookid element object in create_glbook.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property bookid() As String

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_glbookSet_nulls.[false])> Public Property set_nulls() As update_glbookSet_nulls = update_glbookSet_nulls.[false]

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_glbookExternalkey.[false])> Public Property externalkey() As update_glbookExternalkey = update_glbookExternalkey.[false]
    End Class

    ''' <summary>
    ''' delete_glbook uses an attribute named bookkey, not bookid as in update_glbook, so the two
    ''' classes produce different attribute names in their XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_glbook

        <System.Xml.Serialization.XmlAttributeAttribute()> Public Property bookkey() As String

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_glbookExternalkey.[false])> Public Property externalkey() As delete_glbookExternalkey = delete_glbookExternalkey.[false]
    End Class

    ''' <summary>
    ''' create_glbooklocations carries bookkey and locationid as child element objects, not as
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_glbooklocations

        ''' <summary>
        ''' bookkey here is an element of type bookkey, whereas delete_glbook carries a bookkey
        ''' string attribute.
        ''' </summary>
        Public Property bookkey() As bookkey

        Public Property locationid() As locationid

        Public Property bookentityjournal() As bookentityjournal

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_glbooklocationsIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_glbooklocationsIgnoreduplicates = create_glbooklocationsIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' delete_glbooklocations repeats the bookkey and locationid child elements of the create shape
    ''' and drops bookentityjournal. Unlike the single-record delete classes, its keys are elements,
    ''' so the root element has children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_glbooklocations

        Public Property bookkey() As bookkey

        Public Property locationid() As locationid

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_glbooklocationsExternalkey.[false])> Public Property externalkey() As delete_glbooklocationsExternalkey = delete_glbooklocationsExternalkey.[false]
    End Class

    ''' <summary>
    ''' create_glbookacctgroups pairs bookkey with acctgroupkey, both as child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_glbookacctgroups

        Public Property bookkey() As bookkey

        Public Property acctgroupkey() As acctgroupkey

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_glbookacctgroupsIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_glbookacctgroupsIgnoreduplicates = create_glbookacctgroupsIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' delete_glbookacctgroups uses the same two child elements but carries externalkey in place of
    ''' ignoreduplicates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_glbookacctgroups

        Public Property bookkey() As bookkey

        Public Property acctgroupkey() As acctgroupkey

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_glbookacctgroupsExternalkey.[false])> Public Property externalkey() As delete_glbookacctgroupsExternalkey = delete_glbookacctgroupsExternalkey.[false]
    End Class

    ''' <summary>
    ''' create_glbookacctratetypes sends bookkey, glaccountno and glacctratetypes as child elements,
    ''' in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class create_glbookacctratetypes

        Public Property bookkey() As bookkey

        Public Property glaccountno() As glaccountno

        Public Property glacctratetypes() As glacctratetypes

        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_glbookacctratetypesIgnoreduplicates.[false])> Public Property ignoreduplicates() As create_glbookacctratetypesIgnoreduplicates = create_glbookacctratetypesIgnoreduplicates.[false]
    End Class

    ''' <summary>
    ''' delete_glbookacctratetypes keeps the bookkey and glaccountno child elements of the create
    ''' shape without glacctratetypes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_glbookacctratetypes

        Public Property bookkey() As bookkey

        Public Property glaccountno() As glaccountno

        ''' <summary>
        ''' Unlike the other delete classes here, this one carries ignoreduplicates instead of
        ''' externalkey. It is still omitted while it holds [false].
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_glbookacctratetypesIgnoreduplicates.[false])> Public Property ignoreduplicates() As delete_glbookacctratetypesIgnoreduplicates = delete_glbookacctratetypesIgnoreduplicates.[false]
    End Class

End Namespace
