' Defines plain data classes that XmlSerializer turns into XML request elements and reads back:
' check layout settings, price entries, due, discount and penalty terms, entry lines, revenue
' recognition entries, filter conditions, single-record and list reads, and employee create and
' delete calls. Each class keeps private fields behind pass-through properties with no logic, so
' all behaviour comes from the serialization attributes. Plain properties become child elements in
' declaration order, arrays marked XmlElement become repeated sibling elements, arrays marked
' XmlArrayItem get a wrapper element, and XmlAttribute members become attributes. The logical and
' expression classes nest inside each other to form condition trees. Option Strict Off allows
' implicit narrowing conversions and late binding in this namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace API30
    
    ''' <summary>
    ''' Each class below carries the same attribute set. XmlRoot with an empty namespace lets the
    ''' class be serialized as a top-level element with no namespace, and IsNullable False means a
    ''' Nothing root is not written as an xsi:nil element. AnonymousType True stops the serializer
    ''' from writing an xsi:type for it. DebuggerStepThrough makes the debugger step over these
    ''' accessors, so breakpoints belong in the calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class checklayout
        
        ''' <summary>
        ''' Any reference-typed field left as Nothing is left out of the XML on write, and an
        ''' element missing from input leaves its field Nothing on read, so callers must check for
        ''' Nothing before using any of these values.
        ''' </summary>
        Private dfltcnyaddrField As dfltcnyaddr
        
        Private checkprintformatField As checkprintformat
        
        Private checkpaperformatField As checkpaperformat
        
        Private sigline2amountField As sigline2amount
        
        Private printlineitemsField As printlineitems
        
        Private bankacctalignField As bankacctalign
        
        Private spacestoappendField As spacestoappend
        
        Private checknolengthField As checknolength
        
        Private voidtextField As voidtext
        
        ''' <summary>
        ''' Properties with no XML attribute serialize as child elements named after the property,
        ''' written in declaration order, so moving these property blocks changes the element order
        ''' inside checklayout.
        ''' </summary>
        Public Property dfltcnyaddr() As dfltcnyaddr
            Get
                Return Me.dfltcnyaddrField
            End Get
            Set
                ' Inside a Set block the bare word value is the setter's incoming argument, so
                ' this stores the new object rather than reading anything back.
                Me.dfltcnyaddrField = value
            End Set
        End Property
        
        Public Property checkprintformat() As checkprintformat
            Get
                Return Me.checkprintformatField
            End Get
            Set
                Me.checkprintformatField = value
            End Set
        End Property
        
        Public Property checkpaperformat() As checkpaperformat
            Get
                Return Me.checkpaperformatField
            End Get
            Set
                Me.checkpaperformatField = value
            End Set
        End Property
        
        Public Property sigline2amount() As sigline2amount
            Get
                Return Me.sigline2amountField
            End Get
            Set
                Me.sigline2amountField = value
            End Set
        End Property
        
        Public Property printlineitems() As printlineitems
            Get
                Return Me.printlineitemsField
            End Get
            Set
                Me.printlineitemsField = value
            End Set
        End Property
        
        Public Property bankacctalign() As bankacctalign
            Get
                Return Me.bankacctalignField
            End Get
            Set
                Me.bankacctalignField = value
            End Set
        End Property
        
        Public Property spacestoappend() As spacestoappend
            Get
                Return Me.spacestoappendField
            End Get
            Set
                Me.spacestoappendField = value
            End Set
        End Property
        
        Public Property checknolength() As checknolength
            Get
                Return Me.checknolengthField
            End Get
            Set
                Me.checknolengthField = value
            End Set
        End Property
        
        ''' <summary>
        ''' voidtext is written last among the checklayout children, after checknolength, when it is
        ''' set.
        ''' </summary>
        Public Property voidtext() As voidtext
            Get
                Return Me.voidtextField
            End Get
            Set
                Me.voidtextField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class priceentry
        
        ''' <summary>
        ''' Four optional child elements, written in the order startdate, enddate, value, memo
        ''' whenever they are not Nothing.
        ''' </summary>
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        ''' <summary>
        ''' The field's type is the value class while the property below is also named value; in the
        ''' Set block the bare word value still resolves to the setter argument, so the assignment
        ''' stores the caller's object.
        ''' </summary>
        Private valueField As value
        
        Private memoField As memo
        
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = value
            End Set
        End Property
        
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a child element named value, placed between enddate and memo.
        ''' </summary>
        Public Property value() As value
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class due
        
        ''' <summary>
        ''' Both fields are arrays; they stay Nothing when a due element is read that has no dueday
        ''' or duefrom children.
        ''' </summary>
        Private duedayField() As dueday
        
        Private duefromField() As duefrom
        
        ''' <summary>
        ''' XmlElement on an array flattens it: each array entry becomes its own dueday element
        ''' directly under due, with no wrapper. Two dueday objects give two consecutive dueday
        ''' elements; a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dueday")> _
        Public Property dueday() As dueday()
            Get
                Return Me.duedayField
            End Get
            Set
                Me.duedayField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On write, all duefrom elements follow all dueday elements, because the serializer emits
        ''' each array in full in property order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("duefrom")> _
        Public Property duefrom() As duefrom()
            Get
                Return Me.duefromField
            End Get
            Set
                Me.duefromField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class discount
        
        ''' <summary>
        ''' Five independent arrays; the class does not check that they have equal lengths or that
        ''' entry i of one belongs with entry i of another.
        ''' </summary>
        Private discdayField() As discday
        
        Private discfromField() As discfrom
        
        Private discamountField() As discamount
        
        Private discpercamnField() As discpercamn
        
        Private discgracedaysField() As discgracedays
        
        ''' <summary>
        ''' Arrays are written one after another in property order rather than interleaved by index.
        ''' Example: two discday entries and one discfrom entry produce discday, discday, discfrom.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("discday")> _
        Public Property discday() As discday()
            Get
                Return Me.discdayField
            End Get
            Set
                Me.discdayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("discfrom")> _
        Public Property discfrom() As discfrom()
            Get
                Return Me.discfromField
            End Get
            Set
                Me.discfromField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("discamount")> _
        Public Property discamount() As discamount()
            Get
                Return Me.discamountField
            End Get
            Set
                Me.discamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("discpercamn")> _
        Public Property discpercamn() As discpercamn()
            Get
                Return Me.discpercamnField
            End Get
            Set
                Me.discpercamnField = value
            End Set
        End Property
        
        ''' <summary>
        ''' discgracedays elements come last within discount, after every discpercamn element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("discgracedays")> _
        Public Property discgracedays() As discgracedays()
            Get
                Return Me.discgracedaysField
            End Get
            Set
                Me.discgracedaysField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class penalty
        
        ''' <summary>
        ''' Same flat-array layout as discount: each array's entries are written as repeated
        ''' elements under penalty, with no wrapper and no length check between arrays.
        ''' </summary>
        Private pen_typeField() As pen_type
        
        Private penamountField() As penamount
        
        Private penpercamnField() As penpercamn
        
        Private pengracedaysField() As pengracedays
        
        ''' <summary>
        ''' The element name is spelled out in XmlElement, so the underscore in pen_type is kept in
        ''' the XML exactly as written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("pen_type")> _
        Public Property pen_type() As pen_type()
            Get
                Return Me.pen_typeField
            End Get
            Set
                Me.pen_typeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("penamount")> _
        Public Property penamount() As penamount()
            Get
                Return Me.penamountField
            End Get
            Set
                Me.penamountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("penpercamn")> _
        Public Property penpercamn() As penpercamn()
            Get
                Return Me.penpercamnField
            End Get
            Set
                Me.penpercamnField = value
            End Set
        End Property
        
        ''' <summary>
        ''' pengracedays elements are written after all pen_type, penamount and penpercamn elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("pengracedays")> _
        Public Property pengracedays() As pengracedays()
            Get
                Return Me.pengracedaysField
            End Get
            Set
                Me.pengracedaysField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class entry
        
        ''' <summary>
        ''' Each of the three arrays becomes a flat run of same-named elements under entry, written
        ''' as all value elements, then all departmentid, then all locationid.
        ''' </summary>
        Private valueField() As value
        
        Private departmentidField() As departmentid
        
        Private locationidField() As locationid
        
        ''' <summary>
        ''' With no wrapper element, an empty or Nothing array writes nothing at all, so on read
        ''' both cases come back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("value")> _
        Public Property value() As value()
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("departmentid")> _
        Public Property departmentid() As departmentid()
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("locationid")> _
        Public Property locationid() As locationid()
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class updateentry
        
        ''' <summary>
        ''' Child element layout is identical to entry; the difference is the line_num attribute
        ''' below.
        ''' </summary>
        Private valueField() As value
        
        Private departmentidField() As departmentid
        
        Private locationidField() As locationid
        
        ''' <summary>
        ''' Plain String backing the line_num attribute; it stays Nothing when the attribute is
        ''' absent from input.
        ''' </summary>
        Private line_numField As String
        
        <System.Xml.Serialization.XmlElementAttribute("value")> _
        Public Property value() As value()
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("departmentid")> _
        Public Property departmentid() As departmentid()
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("locationid")> _
        Public Property locationid() As locationid()
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' line_num is a String attribute, so no numeric check takes place; the text is written as
        ''' given, and Nothing leaves the attribute off. Setting it to "3" puts line_num="3" on the
        ''' updateentry element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set
                Me.line_numField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class revrecentry
        
        ''' <summary>
        ''' Six optional child elements, each written only when not Nothing.
        ''' </summary>
        Private recordnoField As recordno
        
        Private postingdateField As postingdate
        
        Private accountnoField As accountno
        
        Private trx_amountField As trx_amount
        
        Private cumpercentField As cumpercent
        
        Private descriptionField As description
        
        ''' <summary>
        ''' Serialized order is recordno, postingdate, accountno, trx_amount, cumpercent,
        ''' description, which follows the order of these property blocks.
        ''' </summary>
        Public Property recordno() As recordno
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = value
            End Set
        End Property
        
        Public Property postingdate() As postingdate
            Get
                Return Me.postingdateField
            End Get
            Set
                Me.postingdateField = value
            End Set
        End Property
        
        Public Property accountno() As accountno
            Get
                Return Me.accountnoField
            End Get
            Set
                Me.accountnoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The underscore in trx_amount is kept in the element name because the serializer uses the
        ''' property name unchanged.
        ''' </summary>
        Public Property trx_amount() As trx_amount
            Get
                Return Me.trx_amountField
            End Get
            Set
                Me.trx_amountField = value
            End Set
        End Property
        
        Public Property cumpercent() As cumpercent
            Get
                Return Me.cumpercentField
            End Get
            Set
                Me.cumpercentField = value
            End Set
        End Property
        
        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class expression
        
        ''' <summary>
        ''' Holds one comparison: a field element, an operator element and a value element, plus an
        ''' optional object attribute.
        ''' </summary>
        Private fieldField As [field]
        
        Private operatorField As [operator]
        
        Private valueField As value
        
        Private objectField As String
        
        ''' <summary>
        ''' The brackets on field, operator and object only escape Visual Basic keywords; the
        ''' serializer uses the bare names, so the XML shows field and operator elements and an
        ''' object attribute.
        ''' </summary>
        Public Property field() As [field]
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property
        
        Public Property [operator]() As [operator]
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        Public Property value() As value
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Here object is a free String attribute, while get and get_list type their object
        ''' attribute with an enum, so no value checking happens at this level.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property [object]() As String
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class logical
        
        ''' <summary>
        ''' Item and Items together hold a logical node's operands: on read, Item receives the first
        ''' expression or logical child and Items receives every later one, following the two Order
        ''' groups below.
        ''' </summary>
        Private itemField As Object
        
        Private itemsField() As Object
        
        ''' <summary>
        ''' Enum field with no initializer, so it starts at the enum's zero value until set.
        ''' </summary>
        Private logical_operatorField As logicalLogical_operator
        
        Private objectField As String
        
        ''' <summary>
        ''' The two XmlElement entries map CLR types to element names: an expression instance is
        ''' written as an expression element and a logical instance as a nested logical element,
        ''' which allows trees of any depth. Assigning an object of any other type makes Serialize
        ''' throw InvalidOperationException. Order 0 puts this single operand first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expression", GetType(expression), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("logical", GetType(logical), Order:=0)> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 puts these operands after Item. Example: A and B and C is stored as Item = A and
        ''' Items = {B, C}, and written as three sibling elements in that order. Because Order is
        ''' used in this class, the serializer requires Order on each of its element members, so any
        ''' new element property needs one too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expression", GetType(expression), Order:=1), _
         System.Xml.Serialization.XmlElementAttribute("logical", GetType(logical), Order:=1)> _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' logical_operator is a value-type enum with no DefaultValue, so it is always written as
        ''' an attribute, even when never set, using whichever member has the underlying value zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property logical_operator() As logicalLogical_operator
            Get
                Return Me.logical_operatorField
            End Get
            Set
                Me.logical_operatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional String attribute; Nothing leaves it off the logical element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property [object]() As String
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class get_list
        
        ''' <summary>
        ''' filter is a single optional child element, written first inside get_list when set.
        ''' </summary>
        Private filterField As filter
        
        Private sortsField() As sortfield
        
        Private fieldsField() As [field]
        
        ''' <summary>
        ''' object is a value-type enum attribute with no DefaultValue, so it is always written,
        ''' even if the caller never set it.
        ''' </summary>
        Private objectField As get_listObject
        
        ''' <summary>
        ''' start and maxitems are Strings, so paging values travel as text with no range check;
        ''' setting maxitems to "100" writes maxitems="100", and Nothing leaves the attribute off.
        ''' </summary>
        Private startField As String
        
        Private maxitemsField As String
        
        ''' <summary>
        ''' The initializer makes a get_list read from XML with no showprivate attribute come back
        ''' as false rather than the enum's zero value.
        ''' </summary>
        Private showprivateField As get_listShowprivate = get_listShowprivate.[false]
        
        Public Property filter() As filter
            Get
                Return Me.filterField
            End Get
            Set
                Me.filterField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem gives the array a wrapper element named sorts holding one sortfield element
        ''' per entry; IsNullable False means Nothing entries are skipped rather than written as
        ''' xsi:nil. A Nothing array omits the wrapper, while an empty array writes an empty sorts
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sortfield", IsNullable:=False)> _
        Public Property sorts() As sortfield()
            Get
                Return Me.sortsField
            End Get
            Set
                Me.sortsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper pattern: a fields element holding one field element per non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("field", IsNullable:=False)> _
        Public Property fields() As [field]()
            Get
                Return Me.fieldsField
            End Get
            Set
                Me.fieldsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property [object]() As get_listObject
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property start() As String
            Get
                Return Me.startField
            End Get
            Set
                Me.startField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property maxitems() As String
            Get
                Return Me.maxitemsField
            End Get
            Set
                Me.maxitemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer leaves the attribute out when the value equals DefaultValue, so only a
        ''' non-false setting appears in the XML. DefaultValue and the field initializer must name
        ''' the same member, or a write and read round trip would change the value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(get_listShowprivate.[false])> _
        Public Property showprivate() As get_listShowprivate
            Get
                Return Me.showprivateField
            End Get
            Set
                Me.showprivateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class [get]
        
        ''' <summary>
        ''' fields uses the same wrapper pattern as get_list: a fields element holding one field
        ''' element per non-Nothing entry.
        ''' </summary>
        Private fieldsField() As [field]
        
        Private objectField As getObject
        
        ''' <summary>
        ''' key is the record identifier sent as a String attribute; Nothing omits it.
        ''' </summary>
        Private keyField As String
        
        ''' <summary>
        ''' The initializer keeps a missing externalkey attribute reading back as false, matching
        ''' the DefaultValue below.
        ''' </summary>
        Private externalkeyField As getExternalkey = getExternalkey.[false]
        
        <System.Xml.Serialization.XmlArrayItemAttribute("field", IsNullable:=False)> _
        Public Property fields() As [field]()
            Get
                Return Me.fieldsField
            End Get
            Set
                Me.fieldsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum attribute without DefaultValue, so it is always written, even when never set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property [object]() As getObject
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because false equals DefaultValue, externalkey appears in the XML only when set to
        ''' another member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(getExternalkey.[false])> _
        Public Property externalkey() As getExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_employee
        
        ''' <summary>
        ''' Every child is optional on the class side: each reference-typed field left Nothing is
        ''' dropped from the output, so no required field is enforced here.
        ''' </summary>
        Private employeeidField As employeeid
        
        Private ssnField As ssn
        
        Private titleField As title
        
        Private locationidField As locationid
        
        Private departmentidField As departmentid
        
        Private supervisoridField As supervisorid
        
        Private birthdateField As birthdate
        
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        Private terminationtypeField As terminationtype
        
        Private employeetypeField As employeetype
        
        Private genderField As gender
        
        Private statusField As status
        
        Private currencyField As currency
        
        Private externalidField As externalid
        
        Private name1099Field As name1099
        
        Private form1099typeField As form1099type
        
        Private form1099boxField As form1099box
        
        Private personalinfoField As personalinfo
        
        ''' <summary>
        ''' contactlist is an array written with a wrapper element; see the XmlArrayItem on its
        ''' property.
        ''' </summary>
        Private contactlistField() As contactitem
        
        ''' <summary>
        ''' Initialized to false so a create_employee read without the ignoreduplicates attribute
        ''' matches the DefaultValue below.
        ''' </summary>
        Private ignoreduplicatesField As create_employeeIgnoreduplicates = create_employeeIgnoreduplicates.[false]
        
        ''' <summary>
        ''' Children are written in property order, starting with employeeid and ending with
        ''' contactlist, so reordering these blocks changes the request layout.
        ''' </summary>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        Public Property ssn() As ssn
            Get
                Return Me.ssnField
            End Get
            Set
                Me.ssnField = value
            End Set
        End Property
        
        Public Property title() As title
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        Public Property supervisorid() As supervisorid
            Get
                Return Me.supervisoridField
            End Get
            Set
                Me.supervisoridField = value
            End Set
        End Property
        
        Public Property birthdate() As birthdate
            Get
                Return Me.birthdateField
            End Get
            Set
                Me.birthdateField = value
            End Set
        End Property
        
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = value
            End Set
        End Property
        
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = value
            End Set
        End Property
        
        Public Property terminationtype() As terminationtype
            Get
                Return Me.terminationtypeField
            End Get
            Set
                Me.terminationtypeField = value
            End Set
        End Property
        
        Public Property employeetype() As employeetype
            Get
                Return Me.employeetypeField
            End Get
            Set
                Me.employeetypeField = value
            End Set
        End Property
        
        Public Property gender() As gender
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property
        
        Public Property name1099() As name1099
            Get
                Return Me.name1099Field
            End Get
            Set
                Me.name1099Field = value
            End Set
        End Property
        
        Public Property form1099type() As form1099type
            Get
                Return Me.form1099typeField
            End Get
            Set
                Me.form1099typeField = value
            End Set
        End Property
        
        Public Property form1099box() As form1099box
            Get
                Return Me.form1099boxField
            End Get
            Set
                Me.form1099boxField = value
            End Set
        End Property
        
        Public Property personalinfo() As personalinfo
            Get
                Return Me.personalinfoField
            End Get
            Set
                Me.personalinfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Writes a contactlist wrapper holding one contactitem element per non-Nothing entry; a
        ''' Nothing array omits the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=False)> _
        Public Property contactlist() As contactitem()
            Get
                Return Me.contactlistField
            End Get
            Set
                Me.contactlistField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Equal to DefaultValue means omitted: ignoreduplicates is written only when set to a
        ''' member other than false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(create_employeeIgnoreduplicates.[false])> _
        Public Property ignoreduplicates() As create_employeeIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class delete_employee
        
        ''' <summary>
        ''' Unlike create_employee, where employeeid is a child element of its own type, here it is
        ''' a plain String attribute on the delete_employee element.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' The initializer matches the DefaultValue on externalkey, so an absent attribute reads
        ''' back as false.
        ''' </summary>
        Private externalkeyField As delete_employeeExternalkey = delete_employeeExternalkey.[false]
        
        ''' <summary>
        ''' Nothing leaves the employeeid attribute off, and no check here requires it to be
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' externalkey is omitted from the XML while it equals false and written only for another
        ''' member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(delete_employeeExternalkey.[false])> _
        Public Property externalkey() As delete_employeeExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
End Namespace
