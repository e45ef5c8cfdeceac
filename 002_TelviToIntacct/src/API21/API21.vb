' Maps XML elements in one shared namespace to plain objects so that XmlSerializer can read and
' write them. Each class has its own root element, named after the class, so any one of them can
' be serialized by itself. The classes come in a few shapes: three string parts for a date, one
' Object slot that holds either a contact object or a plain name string, a flat array of repeated
' string elements, attributes plus element text, and single string elements. No class validates,
' converts or computes anything. Every property only stores and returns its backing field, so
' values pass as raw strings between the XML and the calling code. There is no shared state, and
' the only order of calls is to set properties before serializing and to read them after
' deserializing.
Option Strict Off
Option Explicit On

Namespace API21
    ''' <summary>
    ''' XmlRoot gives no ElementName, so the root element is contactinfo, taken from the class name,
    ''' and renaming the class renames the element in the XML. AnonymousType keeps the type from
    ''' appearing as a named schema type. IsNullable False means the root is not written with a nil
    ''' marker. Serializable lets field-copying formatters handle the class, and DebuggerStepThrough
    ''' makes the debugger step over its accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class contactinfo
        Inherits Object

        ''' <summary>
        ''' The field is typed Object because the element holds one of two alternatives. The
        ''' serializer tells them apart by the runtime type of the value, not by a separate flag
        ''' field.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The two XmlElement attributes make a choice keyed by type. A contact object is written
        ''' as a contact element, a String as a contactname element, and Nothing writes neither. For
        ''' example, Item = "ABC" serializes as a contactname element with the text ABC. Any other
        ''' type, such as an Integer, is not listed, and serialization throws
        ''' InvalidOperationException. On reading, the element name that is found decides which type
        ''' Item receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)), _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class customfields
        Inherits Object

        ''' <summary>
        ''' This array starts as Nothing. A Nothing array and an empty array both produce no
        ''' customfield elements, so the XML cannot tell the two apart.
        ''' </summary>
        Private customfieldField() As customfield

        ''' <summary>
        ''' This is a flat list. Each array entry becomes its own customfield element directly under
        ''' customfields, with no extra wrapper, so two entries give two sibling elements in array
        ''' order. Each entry's inner shape comes from the customfield type's own mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customfield")> _
        Public Property customfield() As customfield()
            Get
                Return Me.customfieldField
            End Get
            Set(value As customfield())
                Me.customfieldField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds location identifiers as plain strings, with no check for duplicates or blanks. For
    ''' example, {"A", "A", ""} is written as three locationid elements, and the last one is empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class restricted_locs
        Inherits Object

        ''' <summary>
        ''' The getter returns this array directly, not a copy. Changing an element of the returned
        ''' array therefore changes what will be serialized.
        ''' </summary>
        Private locationidField() As String

        ''' <summary>
        ''' XmlElement on an array makes the entries repeat as locationid siblings. Without the
        ''' attribute, the serializer would wrap them in a locationid element with string children,
        ''' which changes the XML shape that the other side must read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("locationid")> _
        Public Property locationid() As String()
            Get
                Return Me.locationidField
            End Get
            Set(value As String())
                Me.locationidField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the same flat-list shape as restricted_locs, but for departmentid elements. Because it
    ''' is a separate class, it serializes under its own restricted_depts root name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class restricted_depts
        Inherits Object

        ''' <summary>
        ''' Nothing in this class initializes the array, so code that reads departmentid must allow
        ''' for Nothing.
        ''' </summary>
        Private departmentidField() As String

        ''' <summary>
        ''' Each string becomes one departmentid element. The array order is kept in the XML when
        ''' writing and when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("departmentid")> _
        Public Property departmentid() As String()
            Get
                Return Me.departmentidField
            End Get
            Set(value As String())
                Me.departmentidField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Puts attributes and text on one element. The urgent, high, normal and low properties become
    ''' attributes of paypriority, and Value becomes its text content. For example, urgent = "1"
    ''' with Value = "X" serializes as a paypriority element with an urgent attribute of 1 and the
    ''' text X. The three attributes left unset are not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class paypriority
        Inherits Object

        ''' <summary>
        ''' Each attribute field is a free string. Nothing ties the four attributes to each other or
        ''' to Value, so any combination is accepted, including all four set at once.
        ''' </summary>
        Private urgentField As String

        Private highField As String

        Private normalField As String

        Private lowField As String

        Private valueField As String

        ''' <summary>
        ''' XmlAttribute uses the property name as the attribute name. A Nothing value leaves the
        ''' attribute off, while an empty string writes it with an empty value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property urgent() As String
            Get
                Return Me.urgentField
            End Get
            Set(value As String)
                Me.urgentField = value
            End Set
        End Property

        ''' <summary>
        ''' No AttributeName is given, so renaming this property renames the high attribute in the
        ''' XML as well.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property high() As String
            Get
                Return Me.highField
            End Get
            Set(value As String)
                Me.highField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property normal() As String
            Get
                Return Me.normalField
            End Get
            Set(value As String)
                Me.normalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property low() As String
            Get
                Return Me.lowField
            End Get
            Set(value As String)
                Me.lowField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText takes the element's character content. Attributes and text are written on the
        ''' same element, and a Nothing Value leaves paypriority with attributes only.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stores a date as three string child elements, year, month and day, instead of a DateTime, so
    ''' no parsing or calendar check happens here. A month of "13" or a day of "0" is stored and
    ''' written unchanged, and leading zeros such as "07" are kept exactly as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class datedue
        Inherits Object

        ''' <summary>
        ''' Each part is independent. Leaving one as Nothing drops only that child element, so a
        ''' datedue can be written with just year and month.
        ''' </summary>
        Private yearField As String

        Private monthField As String

        Private dayField As String

        ''' <summary>
        ''' Properties without attributes are written as child elements named after the property,
        ''' here year, in the class's namespace.
        ''' </summary>
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the same three-part shape as datedue but is a distinct type, so the root element is
    ''' recpaydate. The classes cannot be swapped for one another in code even though their XML
    ''' bodies match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class recpaydate
        Inherits Object

        ''' <summary>
        ''' The year is a String, not an Integer, so a value such as "abc" is not rejected by this
        ''' class. Any range or format check must happen in the calling code.
        ''' </summary>
        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The year, month and day shape repeats in each date class. A change made to one class, such
    ''' as a new field, does not carry over to the others and has to be made separately in each
    ''' class that needs it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class datecreated
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        ''' <summary>
        ''' Reading a part that was never set returns Nothing, not a default such as "0" or "".
        ''' </summary>
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Kept separate from dateto so that each end of a range serializes under its own element name.
    ''' Nothing here checks that datefrom comes before dateto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class datefrom
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        ''' <summary>
        ''' The value is returned as stored. Trimming, padding or zero-filling, if wanted, has to be
        ''' done by the caller before assigning.
        ''' </summary>
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The end of the pair with datefrom. Comparing two dates means parsing year, month and day in
    ''' the calling code first, because comparing the strings directly puts "10" before "9".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class dateto
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deserializing fills only the parts that are present. XML that carries year and day but no
    ''' month leaves month as Nothing, not as an empty string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class datereceived
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An empty element, such as an empty month element, reads back as an empty string. That
    ''' differs from the Nothing left by a missing element, so code checking for a missing part
    ''' should test for both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class datemodified
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        ''' <summary>
        ''' Month is not limited to 1 through 12 here. It is whatever text the XML or the caller
        ''' supplied.
        ''' </summary>
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds repeated deliveryoption strings with no wrapper and no duplicate check. For example,
    ''' {"a", "b"} writes two deliveryoption elements, in that order, inside deliveryoptions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class deliveryoptions
        Inherits Object

        Private deliveryoptionField() As String

        <System.Xml.Serialization.XmlElementAttribute("deliveryoption")> _
        Public Property deliveryoption() As String()
            Get
                Return Me.deliveryoptionField
            End Get
            Set(value As String())
                Me.deliveryoptionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the same three-part date shape. Because the getters return the fields directly, the
    ''' class itself adds no defaulting, trimming or formatting on the way out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class origdocdate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shares no base type or interface with the other date classes. Code that handles several of
    ''' them together has to go through each class's properties one type at a time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class enddate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        ''' <summary>
        ''' The year child element is written only when this holds a non-Nothing string.
        ''' </summary>
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Like enddate, it holds three free strings. Nothing here checks that begindate falls before
    ''' enddate or that either forms a real calendar date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class begindate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serializable lets runtime formatters copy the three private fields directly. Renaming a
    ''' field changes that form of serialized data, while the XML, which follows the public property
    ''' names, stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class expensedate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DebuggerStepThrough on the class makes the debugger step over the year, month and day
    ''' accessors when stepping from the calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class asofdate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        ''' <summary>
        ''' Setting a part replaces the previous value outright; nothing is merged or appended.
        ''' </summary>
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DesignerCategory "code" makes designer tooling open the class as code rather than a design
    ''' surface. It has no effect on the XML mapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class agingdate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The root element is lastreconcileddate, all lowercase exactly as the class is named. XML
    ''' names are case-sensitive, so incoming XML with a differently cased element name will not
    ''' match this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class lastreconcileddate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has three attributes, start, end and total, plus text content. They are plain strings set by
    ''' the caller or read from XML, and nothing keeps them consistent, so start "5" with end "2" is
    ''' accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class listtype
        Inherits Object

        Private startField As String

        Private endField As String

        Private totalField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property start() As String
            Get
                Return Me.startField
            End Get
            Set(value As String)
                Me.startField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets escape the Visual Basic keyword End so it can serve as a property name. The
        ''' serializer uses the name without brackets, so the attribute is written as end.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property [end]() As String
            Get
                Return Me.endField
            End Get
            Set(value As String)
                Me.endField = value
            End Set
        End Property

        ''' <summary>
        ''' Total is independent of Value and of start and end. No count is derived from them here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property total() As String
            Get
                Return Me.totalField
            End Get
            Set(value As String)
                Me.totalField = value
            End Set
        End Property

        ''' <summary>
        ''' The text content of the listtype element. An empty string and Nothing both leave the
        ''' element with no text, so on reading the two may not be told apart.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the three-part date shape under the paydate root name. The parts follow the same rules
    ''' as the other date classes: independent, unparsed and optional.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class paydate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A contact-or-name choice holder with the same rules as contactinfo. Its Item becomes a
    ''' contact element or a contactname element depending on the runtime type, inside a payto
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class payto
        Inherits Object

        ''' <summary>
        ''' There is one slot for both alternatives. Assigning a String after a contact replaces the
        ''' contact, so only the last assignment is serialized.
        ''' </summary>
        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)), _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Another three-part date, serialized under periodend. Missing parts stay Nothing after
    ''' reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class periodend
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Follows the same choice pattern. Reading code has to test the type of Item, for example with
    ''' TypeOf, before casting to contact or String, because either one may come back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class primary
        Inherits Object

        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)), _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))> _
        Public Property Item() As Object
            Get
                ' Returns whatever alternative was stored, typed as Object, so callers must cast.
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The third holder with the same contact or contactname choice. Only the root element name,
    ''' returnto, sets it apart from payto, primary and shipto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class returnto
        Inherits Object

        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)), _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The underscore in the class name carries into the XML, so the root element is recon_date,
    ''' underscore included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class recon_date
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A choice holder under the shipto root name. An Item of a type other than contact or String
    ''' makes serialization fail rather than being skipped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class shipto
        Inherits Object

        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)), _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a single name child element. A Nothing name gives an empty bookcontact element with no
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class bookcontact
        Inherits Object

        Private nameField As String

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps one accountno string in its own named element. ctanetincomeacct has an identical body,
    ''' so only the root element name tells them apart in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class ctanetassetacct
        Inherits Object

        Private accountnoField As String

        ''' <summary>
        ''' The account number is kept as text, so leading zeros or letters pass through unchanged.
        ''' </summary>
        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set(value As String)
                Me.accountnoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its body is identical to ctanetassetacct. Values must be copied property by property to move
    ''' between the two types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class ctanetincomeacct
        Inherits Object

        Private accountnoField As String

        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set(value As String)
                Me.accountnoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has two independent string children, symbol and title. Either may be Nothing and is then
    ''' left out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class bookstatjournal
        Inherits Object

        Private symbolField As String

        Private titleField As String

        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set(value As String)
                Me.symbolField = value
            End Set
        End Property

        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set(value As String)
                Me.titleField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the same symbol and title pair as bookstatjournal under a different root name. The two
    ''' classes share no type, so converting between them is a manual copy of both properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class bookentityjournal
        Inherits Object

        Private symbolField As String

        Private titleField As String

        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set(value As String)
                Me.symbolField = value
            End Set
        End Property

        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set(value As String)
                Me.titleField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a single budgetid child element. Like the other single-string holders, it writes an
    ''' empty root element when the value is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class budgetheader
        Inherits Object

        Private budgetidField As String

        Public Property budgetid() As String
            Get
                Return Me.budgetidField
            End Get
            Set(value As String)
                Me.budgetidField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A three-part date under the startdate root name. It has no paired end class here that
    ''' enforces ordering.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class startdate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stores the start of a range as raw year, month and day strings. Nothing checks it against
    ''' rateenddate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class ratestartdate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Closes the range begun by ratestartdate. The two are separate types with separate root
    ''' elements, so the XML does not check the order of the dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
    System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
    Public Class rateenddate
        Inherits Object

        Private yearField As String

        Private monthField As String

        Private dayField As String

        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set(value As String)
                Me.yearField = value
            End Set
        End Property

        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set(value As String)
                Me.monthField = value
            End Set
        End Property

        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set(value As String)
                Me.dayField = value
            End Set
        End Property
    End Class
End Namespace
