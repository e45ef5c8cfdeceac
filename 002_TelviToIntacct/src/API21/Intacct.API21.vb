' Holds the XML shapes that XmlSerializer reads and writes: each class keeps private fields behind
' pass-through properties, and the serializer turns each property into a child element named after
' it, or into an attribute where one is marked. Most classes are split dates that carry year,
' month and day as text. Others wrap repeated lists, and filter, logical and expression nest into
' a tree of conditions. No accessor validates or converts anything, so what a caller assigns is
' exactly what is written, and what the XML holds is exactly what is read back. Every class
' declares the same XML namespace and can also serve as a document root named after the class.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
    
    ''' <summary>
    ''' Keeps a date as three strings instead of a DateTime, so no parsing, culture or time zone
    ''' applies on either side. XmlSerializer writes year, month and day as child elements in the
    ''' order the members are declared. A part left Nothing is left out of the XML entirely rather
    ''' than written as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class revstartdate
        
        ''' <summary>
        ''' Stays Nothing until it is set, because the class has no constructor. An empty string, by
        ''' contrast, is written as an empty year element.
        ''' </summary>
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                ' Returns the stored text untouched. The value is Nothing when the element was
                ' absent on read or was never set.
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Text passes through unchanged. A month assigned as 7 is written as 7, and one assigned as 07
    ''' stays 07, so any zero padding the receiving side needs must be applied by the caller before
    ''' these properties are set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class whencreated
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                ' This only assigns the value and does no range check. A year of any length, or a
                ' non-numeric string, is accepted here and only shows up if the receiver rejects
                ' it.
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' When read back, a missing day element leaves day as Nothing, while an empty day element
    ''' yields an empty string. Code that consumes these values has to allow for both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class whenlastsold
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The shape matches the other date classes, but it is a separate type because XmlRoot without
    ''' an element name uses the class name. An instance used as a document root is therefore
    ''' written as a whenlastreceived element, and the types are not interchangeable at compile
    ''' time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class whenlastreceived
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filling this from a DateTime takes three separate conversions to text. For example, a Month
    ''' of 3 becomes 3 with ToString() but 03 with ToString("00"), and the class keeps whichever
    ''' form the caller chose.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class datepaid
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A partial value is possible. Setting year and month but leaving day as Nothing produces an
    ''' element with only year and month children and no placeholder for the missing part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class dateposted
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlSerializer fills and writes only public properties that have both a getter and a setter.
    ''' Removing a setter here would make the serializer skip that part silently rather than fail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class datelastsold
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The element names are exactly the lower-case property names year, month and day. XML names
    ''' are case-sensitive, so renaming a property or changing its case changes the element name and
    ''' breaks matching on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class datelastrecvd
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a list of projectresource entries. The XmlElement attribute on the array flattens it,
    ''' so each entry becomes its own projectresource element directly under projectresources with
    ''' no extra wrapper. A Nothing array writes no entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class projectresources
        
        ''' <summary>
        ''' Holds the array reference itself, and the getter hands out this same array. Changing an
        ''' element through the getter therefore changes what will be serialized.
        ''' </summary>
        Private projectresourceField() As projectresource
        
        <System.Xml.Serialization.XmlElementAttribute("projectresource")>  _
        Public Property projectresource() As projectresource()
            Get
                Return Me.projectresourceField
            End Get
            Set
                Me.projectresourceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Links an employee and an item to rates and a start date. The rates are strings, so a value
    ''' such as 125.50 is sent exactly as typed, with no number formatting or culture choosing the
    ''' decimal separator. The caller must supply the format the receiver expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class projectresource
        
        Private employeeidField As String
        
        Private itemidField As String
        
        Private resourcedescriptionField As String
        
        ''' <summary>
        ''' Typed as the startdate class rather than as text, so it is written as a nested element
        ''' whose children come from that type. Leaving it as Nothing omits the element.
        ''' </summary>
        Private startdateField As startdate
        
        Private billingrateField As String
        
        Private expenserateField As String
        
        Private poaprateField As String
        
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property
        
        Public Property resourcedescription() As String
            Get
                Return Me.resourcedescriptionField
            End Get
            Set
                Me.resourcedescriptionField = value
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
        
        Public Property billingrate() As String
            Get
                Return Me.billingrateField
            End Get
            Set
                Me.billingrateField = value
            End Set
        End Property
        
        Public Property expenserate() As String
            Get
                Return Me.expenserateField
            End Get
            Set
                Me.expenserateField = value
            End Set
        End Property
        
        Public Property poaprate() As String
            Get
                Return Me.poaprateField
            End Get
            Set
                Me.poaprateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Like every class here, XmlSerializer creates instances through the implicit parameterless
    ''' constructor. Adding a constructor that takes arguments means also declaring a parameterless
    ''' one. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class closedbooksdate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item holds exactly one of two choices. An enddate object is written as an enddate element,
    ''' and a string is written as an occur element. XmlSerializer picks the element name from the
    ''' runtime type of the value, so assigning any other type makes serialization throw an
    ''' InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class ending
        
        ''' <summary>
        ''' Declared as Object because it carries one of two unrelated types. After deserialization,
        ''' test TypeOf Item Is enddate to learn which element was present; Item is Nothing when
        ''' neither was.
        ''' </summary>
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),  _
         System.Xml.Serialization.XmlElementAttribute("occur", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same either-or shape as ending under a different root name. For example, Item = "12"
    ''' is written as an occur element containing 12, while Item set to an enddate instance is
    ''' written as an enddate element. Only one of the two can be present at a time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class revending
        
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),  _
         System.Xml.Serialization.XmlElementAttribute("occur", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' No constructor sets defaults. A freshly created instance has all three parts as Nothing and
    ''' serializes as an empty itemexpiration element with no children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class itemexpiration
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A flattened list like projectresources: each banktxn entry is written as a banktxn sibling
    ''' element, in array order. The setter replaces the whole array, so adding one transaction
    ''' means building a larger array, for example with ReDim Preserve, and assigning it back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class banktxns
        
        Private banktxnField() As banktxn
        
        <System.Xml.Serialization.XmlElementAttribute("banktxn")>  _
        Public Property banktxn() As banktxn()
            Get
                Return Me.banktxnField
            End Get
            Set
                Me.banktxnField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Writes the category names as repeated category elements, one per array entry, in order.
    ''' Entries are plain text, and nothing removes duplicates, so they are written as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class percentbase
        
        Private categoryField() As String
        
        <System.Xml.Serialization.XmlElementAttribute("category")>  _
        Public Property category() As String()
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Nothing here links this value to penddate or checks that the begin date comes before the end
    ''' date. Comparing the parts as strings would put month 10 before month 9, so convert them to
    ''' integers before comparing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class pbegindate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The Serializable attribute also lets instances go through runtime serialization. That copies
    ''' the three private fields directly instead of calling the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class penddate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Writes the employee ids as repeated employeeid elements directly under taskresources, one
    ''' per array entry, in array order. An empty array and a Nothing array both produce no
    ''' employeeid elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class taskresources
        
        Private employeeidField() As String
        
        <System.Xml.Serialization.XmlElementAttribute("employeeid")>  _
        Public Property employeeid() As String()
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Collects timesheetitem lines as flattened sibling elements. The array order is the order in
    ''' which they are written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class timesheetitems
        
        Private timesheetitemField() As timesheetitem
        
        <System.Xml.Serialization.XmlElementAttribute("timesheetitem")>  _
        Public Property timesheetitem() As timesheetitem()
            Get
                Return Me.timesheetitemField
            End Get
            Set
                Me.timesheetitemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one timesheet line. Every scalar here is a string, so flags and quantities pass
    ''' through as typed. For example, a qty of 7.5 is written as 7.5 and a billable of true stays
    ''' the text true, with no conversion or check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class timesheetitem
        
        ''' <summary>
        ''' The line number is kept as text. Nothing here keeps it unique or in step with the line's
        ''' position in the timesheetitems array.
        ''' </summary>
        Private linenoField As String
        
        Private customeridField As String
        
        Private itemidField As String
        
        Private projectidField As String
        
        Private tasknameField As String
        
        Private timetypeField As String
        
        Private billableField As String
        
        Private locationidField As String
        
        Private departmentidField As String
        
        ''' <summary>
        ''' A nested entrydate object, written as a child element carrying year, month and day. The
        ''' element takes its name from this property, not from the root name declared on the
        ''' entrydate class.
        ''' </summary>
        Private entrydateField As entrydate
        
        Private qtyField As String
        
        Private timesheetentrydescriptionField As String
        
        Private notesField As String
        
        Private vendoridField As String
        
        Private classidField As String
        
        ''' <summary>
        ''' Custom fields go inside a wrapper element, unlike the flattened lists elsewhere in this
        ''' file, because the property carries XmlArrayItem instead of XmlElement.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Public Property lineno() As String
            Get
                Return Me.linenoField
            End Get
            Set
                Me.linenoField = value
            End Set
        End Property
        
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property
        
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property
        
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property
        
        Public Property taskname() As String
            Get
                Return Me.tasknameField
            End Get
            Set
                Me.tasknameField = value
            End Set
        End Property
        
        Public Property timetype() As String
            Get
                Return Me.timetypeField
            End Get
            Set
                Me.timetypeField = value
            End Set
        End Property
        
        Public Property billable() As String
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        Public Property entrydate() As entrydate
            Get
                Return Me.entrydateField
            End Get
            Set
                Me.entrydateField = value
            End Set
        End Property
        
        Public Property qty() As String
            Get
                Return Me.qtyField
            End Get
            Set
                Me.qtyField = value
            End Set
        End Property
        
        Public Property timesheetentrydescription() As String
            Get
                Return Me.timesheetentrydescriptionField
            End Get
            Set
                Me.timesheetentrydescriptionField = value
            End Set
        End Property
        
        Public Property notes() As String
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
            End Set
        End Property
        
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property
        
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper element is named customfields after the property, and each entry inside it
        ''' is a customfield element. A Nothing array writes no wrapper at all. With IsNullable set
        ''' to false, a Nothing entry is not written as an xsi:nil element.
        ''' </summary>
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
    
    ''' <summary>
    ''' The date class used by timesheetitem.entrydate. When written as a nested member, its year,
    ''' month and day children share the single namespace that all these classes declare.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class entrydate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The namespace in both attributes must match the namespace of the XML being read. An element
    ''' in any other namespace is treated as unknown and skipped, which leaves the matching property
    ''' as Nothing without raising an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class invoicedate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every part is optional text. An instance with only day set, for example 15, is written as a
    ''' sodocumentdate element holding a single day child, so making the date complete is up to the
    ''' caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class sodocumentdate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike a DateTime, this type accepts impossible values such as month 13, or day 31 in a
    ''' 30-day month, because nothing here combines or checks the three parts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class deliverydate
        
        Private yearField As String
        
        Private monthField As String
        
        Private dayField As String
        
        Public Property year() As String
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        Public Property month() As String
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        Public Property day() As String
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The root of a condition tree. Items holds expression and logical objects in any mix, and
    ''' each is written as an element named after its runtime type, in array order. An expression
    ''' becomes an expression element and a logical becomes a logical element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class filter
        
        ''' <summary>
        ''' An Object array because it mixes two types. When reading, test each entry with TypeOf to
        ''' tell expressions from logical groups. Any third type placed in the array makes
        ''' serialization throw.
        ''' </summary>
        Private itemsField() As Object
        
        <System.Xml.Serialization.XmlElementAttribute("expression", GetType(expression)),  _
         System.Xml.Serialization.XmlElementAttribute("logical", GetType(logical))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one comparison. field, operator and value are written as child elements, while object
    ''' is written as an XML attribute on the expression start tag. When object is Nothing, no
    ''' attribute is written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class expression
        
        Private fieldField As String
        
        Private operatorField As String
        
        Private valueField As String
        
        Private objectField As String
        
        Public Property field() As String
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The square brackets let a VB keyword serve as the property name. The XML element is
        ''' still named operator, without brackets.
        ''' </summary>
        Public Property [operator]() As String
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside Set, the name value refers to the setter's implicit parameter, not to
                ' this property. The assignment therefore stores the incoming text instead of
                ' calling the property again.
                Me.valueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [object]() As String
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups conditions. The first child, whether expression or logical, goes into Item and every
    ''' later child goes into Items, because the Order values 0 and 1 fix that sequence. For
    ''' example, three expression children put the first in Item and the other two in Items. Groups
    ''' can nest inside one another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class logical
        
        Private itemField As Object
        
        Private itemsField() As Object
        
        ''' <summary>
        ''' Written as the logical_operator attribute on the logical start tag, not as a child
        ''' element. Its type decides what text appears in that attribute.
        ''' </summary>
        Private logical_operatorField As logicalLogical_operator
        
        Private objectField As String
        
        ''' <summary>
        ''' Once any element member of a class has an Order, XmlSerializer requires every element
        ''' member to have one. A new child element added here needs its own Order value; attributes
        ''' are exempt.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expression", GetType(expression), Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("logical", GetType(logical), Order:=0)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("expression", GetType(expression), Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute("logical", GetType(logical), Order:=1)>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property logical_operator() As logicalLogical_operator
            Get
                Return Me.logical_operatorField
            End Get
            Set
                Me.logical_operatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like expression.object, this is an attribute, so it sits on the same start tag as
        ''' logical_operator. A Nothing value leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [object]() As String
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A flattened list of parameter entries. Each entry is written as a parameter element directly
    ''' under additional_parameters, in array order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class additional_parameters
        
        Private parameterField() As parameter
        
        <System.Xml.Serialization.XmlElementAttribute("parameter")>  _
        Public Property parameter() As parameter()
            Get
                Return Me.parameterField
            End Get
            Set
                Me.parameterField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A name-value pair written as name and value child elements, with an optional object
    ''' attribute on the parameter start tag. Both parts are text, so a numeric parameter must be
    ''' formatted by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class parameter
        
        Private nameField As String
        
        Private valueField As String
        
        Private objectField As String
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [object]() As String
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a single activity text, written as one activity child element. With activity left as
    ''' Nothing, the class serializes to an empty init_session element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class init_session
        
        Private activityField As String
        
        Public Property activity() As String
            Get
                Return Me.activityField
            End Get
            Set
                Me.activityField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has no members, so it always serializes to an empty getAPISession element in the shared
    ''' namespace, and reading skips any child content as unknown. Adding a property here adds a
    ''' child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class getAPISession
    End Class
    
End Namespace
