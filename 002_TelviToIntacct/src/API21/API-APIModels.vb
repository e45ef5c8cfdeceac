' Declares XML-serializable classes whose names pair an operation (create, update, delete, get)
' with a record kind: expense adjustment reports and their lines, expense types, payment terms,
' tasks, and an aging query. Each class is a plain property bag with no logic; a caller fills the
' properties and hands the object to XmlSerializer, which writes each set property as a child
' element or, where marked, as an XML attribute. Null strings, objects and arrays are left out of
' the output, so an unset property stays out of the XML. The due, discount and penalty classes are
' shared by both create and both update term classes, so changing one of them changes all four
' shapes.
Imports System.ComponentModel
Imports System.Xml
Imports System.Xml.Serialization

Namespace API21
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_expenseadjustmentreport
        
        ''' <summary>
        ''' Backing field for the first child element of the report; XmlSerializer writes child
        ''' elements in the order the properties are declared, so moving a property in this class
        ''' changes the element order in the generated XML.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' Held as the datecreated type rather than a string, so the date goes out as a nested
        ''' element whose inner structure comes from that type, not as one text value.
        ''' </summary>
        Private datecreatedField As datecreated
        
        ''' <summary>
        ''' Plain text with no checks; when left as Nothing the adjustmentno element is omitted
        ''' instead of being written empty.
        ''' </summary>
        Private adjustmentnoField As String
        
        ''' <summary>
        ''' Free text like the other string fields; an empty string still writes an empty docnumber
        ''' element, while Nothing writes none.
        ''' </summary>
        Private docnumberField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Both currency fields are plain text; the class does not compare basecurr with currency
        ''' or check either, so any conversion rule belongs to the caller.
        ''' </summary>
        Private basecurrField As String
        
        Private currencyField As String
        
        ''' <summary>
        ''' Typed as Object() so one array can carry both kinds of line; the XmlArrayItem attributes
        ''' on the property decide which runtime types the serializer accepts.
        ''' </summary>
        Private updateexpenseadjustmentsField() As Object
        
        ''' <summary>
        ''' Optional text; dropped from the XML when Nothing, like every other reference field here.
        ''' </summary>
        Private supdocidField As String
        
        ''' <summary>
        ''' Serialized as an attribute of the report element rather than a child element, so it sits
        ''' alongside set_nulls and externalkey.
        ''' </summary>
        Private keyField As String
        
        ''' <summary>
        ''' Starts at the enum's false member, which is also the DefaultValue on the property;
        ''' because they match, a new instance writes no set_nulls attribute until the caller picks
        ''' another value.
        ''' </summary>
        Private set_nullsField As update_expenseadjustmentreportSet_nulls = update_expenseadjustmentreportSet_nulls.false
        
        ''' <summary>
        ''' Same pattern as set_nulls: the initializer equals the DefaultValue, so the externalkey
        ''' attribute appears in the XML only after it is set to something other than false.
        ''' </summary>
        Private externalkeyField As update_expenseadjustmentreportExternalkey = update_expenseadjustmentreportExternalkey.false
        
        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                ' Stores the value as given, with no trimming or validation, so the caller
                ' controls the exact text sent.
                Me.employeeidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                ' Accepts Nothing, in which case no datecreated element is written at all.
                Me.datecreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property adjustmentno() As String
            Get
                Return Me.adjustmentnoField
            End Get
            Set
                Me.adjustmentnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property docnumber() As String
            Get
                Return Me.docnumberField
            End Get
            Set
                Me.docnumberField = value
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
        Public Property basecurr() As String
            Get
                Return Me.basecurrField
            End Get
            Set
                ' No check ties basecurr to the currencies used on the lines in
                ' updateexpenseadjustments; each is written as set.
                Me.basecurrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("expenseadjustment", GetType(expenseadjustment), IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("updateexpenseadjustment", GetType(updateexpenseadjustment), IsNullable:=false)>  _
        Public Property updateexpenseadjustments() As Object()
            Get
                ' Returns the field's array instance directly, so changing an entry in it after
                ' assignment changes what gets serialized.
                Return Me.updateexpenseadjustmentsField
            End Get
            Set
                ' On output the array is wrapped in an updateexpenseadjustments element; each
                ' entry becomes an expenseadjustment or updateexpenseadjustment element according
                ' to its runtime type, and an entry of any other type makes serialization fail. A
                ' Nothing array writes no wrapper, while an empty array writes an empty one.
                Me.updateexpenseadjustmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                ' Because key is an attribute, a value of Nothing simply omits the attribute from
                ' the report element.
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expenseadjustmentreportSet_nulls.false)>  _
        Public Property set_nulls() As update_expenseadjustmentreportSet_nulls
            Get
                ' When reading XML that has no set_nulls attribute, the field keeps its
                ' initializer value, false.
                Return Me.set_nullsField
            End Get
            Set
                ' Setting the false member again has the same effect as never setting it: the
                ' serializer omits the attribute whenever it equals the DefaultValue.
                Me.set_nullsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expenseadjustmentreportExternalkey.false)>  _
        Public Property externalkey() As update_expenseadjustmentreportExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                ' Any member other than false is written as an externalkey attribute on the report
                ' element.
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
    Partial Public Class updateexpenseadjustment
        
        ''' <summary>
        ''' One string carries either an expensetype value or a glaccountno value; which element
        ''' name it is written under is held in ItemElementName, not in the text itself.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' Choice selector for Item; it has to be set to match the intended element name before
        ''' serializing, and after deserializing it records which of the two elements was found.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType22
        
        ''' <summary>
        ''' Amount is kept as text, so the exact string, for example 125.00, is written as supplied;
        ''' no numeric type or culture formatting is involved.
        ''' </summary>
        Private amountField As String
        
        Private currencyField As String
        
        ''' <summary>
        ''' A second amount field next to amount and currency; the class does not relate the two, so
        ''' any conversion between them is the caller's.
        ''' </summary>
        Private trx_amountField As String
        
        ''' <summary>
        ''' Nested type rather than a string, so the rate date is written as a child element with
        ''' its own inner structure.
        ''' </summary>
        Private exchratedateField As exchratedate
        
        ''' <summary>
        ''' Rate type and rate are plain text; nothing here checks that only one is given or that
        ''' they agree.
        ''' </summary>
        Private exchratetypeField As String
        
        ''' <summary>
        ''' The rate is not parsed, so a value such as 1.2345 is written exactly as entered, digits
        ''' and all.
        ''' </summary>
        Private exchrateField As String
        
        ''' <summary>
        ''' Like exchratedate, a nested element whose layout comes from the expensedate type.
        ''' </summary>
        Private expensedateField As expensedate
        
        ''' <summary>
        ''' Optional memo text, omitted when Nothing.
        ''' </summary>
        Private memoField As String
        
        ''' <summary>
        ''' Each of the id fields from here on is independent and optional as far as this class
        ''' goes; any left Nothing is dropped from the line's XML.
        ''' </summary>
        Private locationidField As String
        
        Private departmentidField As String
        
        Private projectidField As String
        
        Private customeridField As String
        
        Private vendoridField As String
        
        Private employeeidField As String
        
        Private itemidField As String
        
        Private classidField As String
        
        ''' <summary>
        ''' Serialized inside a customfields wrapper element with one customfield child per entry; a
        ''' Nothing array omits the wrapper entirely.
        ''' </summary>
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' Written as an attribute on the line element rather than a child, so it is available
        ''' without reading the line's body.
        ''' </summary>
        Private line_numField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                ' XmlChoiceIdentifier ties this property to ItemElementName, so the serializer
                ' reads that value to choose between the expensetype and glaccountno element
                ' names.
                Return Me.itemField
            End Get
            Set
                ' Setting Item alone does not choose the element name; if ItemElementName is left
                ' alone it keeps its enum default, and the text is written under whatever name
                ' that member maps to.
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType22
            Get
                ' Marked XmlIgnore, so the selector never appears in the XML; it exists only to
                ' drive the choice on Item.
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                ' No numeric check on assignment; a value like "abc" is accepted here and only
                ' rejected, if at all, by whatever reads the XML.
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property trx_amount() As String
            Get
                Return Me.trx_amountField
            End Get
            Set
                Me.trx_amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchratedate() As exchratedate
            Get
                Return Me.exchratedateField
            End Get
            Set
                Me.exchratedateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchratetype() As String
            Get
                Return Me.exchratetypeField
            End Get
            Set
                Me.exchratetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchrate() As String
            Get
                Return Me.exchrateField
            End Get
            Set
                Me.exchrateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expensedate() As expensedate
            Get
                Return Me.expensedateField
            End Get
            Set
                Me.expensedateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property
        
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
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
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
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                ' Assigning an empty array still writes an empty customfields wrapper, unlike
                ' Nothing, which writes nothing.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set
                ' Line number is text, so "1" and "01" produce different attribute values.
                Me.line_numField = value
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
    Partial Public Class delete_expenseadjustmentreport
        
        ''' <summary>
        ''' Every property of this class is an attribute, so a serialized instance is an empty
        ''' element that carries key and, when not false, externalkey.
        ''' </summary>
        Private keyField As String
        
        ''' <summary>
        ''' Initializer and DefaultValue both use false, so the externalkey attribute is omitted
        ''' unless changed.
        ''' </summary>
        Private externalkeyField As delete_expenseadjustmentreportExternalkey = delete_expenseadjustmentreportExternalkey.false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                ' With key left as Nothing the element has no key attribute at all.
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_expenseadjustmentreportExternalkey.false)>  _
        Public Property externalkey() As delete_expenseadjustmentreportExternalkey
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
    Partial Public Class get_expenseadjustmentreport
        
        ''' <summary>
        ''' Same two-attribute shape as delete_expenseadjustmentreport, but with its own enum type
        ''' for externalkey, so values cannot be assigned across the two classes without conversion.
        ''' </summary>
        Private keyField As String
        
        ''' <summary>
        ''' Defaults to false, matching the DefaultValue, so a fresh instance serializes without an
        ''' externalkey attribute.
        ''' </summary>
        Private externalkeyField As get_expenseadjustmentreportExternalkey = get_expenseadjustmentreportExternalkey.false
        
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(get_expenseadjustmentreportExternalkey.false)>  _
        Public Property externalkey() As get_expenseadjustmentreportExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                ' Reading XML without the attribute leaves this at false.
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
    Partial Public Class create_expensetype
        
        ''' <summary>
        ''' In this create shape expensetype is a child element; update_expensetype and
        ''' delete_expensetype carry it as an attribute instead, so the same value is written
        ''' differently depending on the class used.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' Declared second, so its element follows glaccountno in the output.
        ''' </summary>
        Private expensetypeField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Offset account is separate text from glaccountno; the class does not check that they
        ''' differ.
        ''' </summary>
        Private offsetglaccountnoField As String
        
        ''' <summary>
        ''' Status is free text; no set of allowed values is enforced here.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' Only this create shape has externalid; the update shape has no field for it.
        ''' </summary>
        Private externalidField As String
        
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
        Public Property expensetype() As String
            Get
                Return Me.expensetypeField
            End Get
            Set
                Me.expensetypeField = value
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
        Public Property offsetglaccountno() As String
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class update_expensetype
        
        ''' <summary>
        ''' Same element fields as create_expensetype minus externalid, in a different order, with
        ''' expensetype moved to an attribute.
        ''' </summary>
        Private glaccountnoField As String
        
        Private descriptionField As String
        
        Private offsetglaccountnoField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Written as an attribute next to externalkey rather than among the child elements, so it
        ''' does not take part in the element order.
        ''' </summary>
        Private expensetypeField As String
        
        ''' <summary>
        ''' Matches the DefaultValue, so the externalkey attribute is only written once set to
        ''' another member.
        ''' </summary>
        Private externalkeyField As update_expensetypeExternalkey = update_expensetypeExternalkey.false
        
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
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property offsetglaccountno() As String
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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
        Public Property expensetype() As String
            Get
                Return Me.expensetypeField
            End Get
            Set
                ' A Nothing value omits the expensetype attribute from the element.
                Me.expensetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expensetypeExternalkey.false)>  _
        Public Property externalkey() As update_expensetypeExternalkey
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
    Partial Public Class delete_expensetype
        
        ''' <summary>
        ''' Like the other delete shapes, only attributes; the serialized element has no children.
        ''' </summary>
        Private expensetypeField As String
        
        ''' <summary>
        ''' Defaults to false, which the serializer omits because it equals the DefaultValue.
        ''' </summary>
        Private externalkeyField As delete_expensetypeExternalkey = delete_expensetypeExternalkey.false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property expensetype() As String
            Get
                Return Me.expensetypeField
            End Get
            Set
                Me.expensetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_expensetypeExternalkey.false)>  _
        Public Property externalkey() As delete_expensetypeExternalkey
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
    Partial Public Class get_araging
        
        ''' <summary>
        ''' Every query parameter, flags and counts included, is a string, so values such as
        ''' agingperiods are written exactly as supplied with no range or format check.
        ''' </summary>
        Private agingperiodsField As String
        
        ''' <summary>
        ''' Filter text; omitted from the query XML when Nothing.
        ''' </summary>
        Private customeridField As String
        
        Private invoicenoField As String
        
        Private locationidField As String
        
        Private departmentidField As String
        
        ''' <summary>
        ''' The cut-off date is a nested element of the asofdate type rather than plain text.
        ''' </summary>
        Private asofdateField As asofdate
        
        ''' <summary>
        ''' The switch fields from here down are free text; this class does not restrict them to any
        ''' fixed set of values.
        ''' </summary>
        Private useduedateField As String
        
        Private showdetailsField As String
        
        Private documenttypeField As String
        
        Private useglpostdateField As String
        
        ''' <summary>
        ''' Declared last, so its element is the final child of the query.
        ''' </summary>
        Private showzerowithactivityField As String
        
        '''<remarks/>
        Public Property agingperiods() As String
            Get
                Return Me.agingperiodsField
            End Get
            Set
                ' Accepts any text; converting a number of periods to a string is the caller's
                ' job.
                Me.agingperiodsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property invoiceno() As String
            Get
                Return Me.invoicenoField
            End Get
            Set
                Me.invoicenoField = value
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
        Public Property asofdate() As asofdate
            Get
                Return Me.asofdateField
            End Get
            Set
                ' Nothing leaves out the asofdate element completely.
                Me.asofdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property useduedate() As String
            Get
                Return Me.useduedateField
            End Get
            Set
                Me.useduedateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showdetails() As String
            Get
                Return Me.showdetailsField
            End Get
            Set
                Me.showdetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property documenttype() As String
            Get
                Return Me.documenttypeField
            End Get
            Set
                Me.documenttypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property useglpostdate() As String
            Get
                Return Me.useglpostdateField
            End Get
            Set
                Me.useglpostdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showzerowithactivity() As String
            Get
                Return Me.showzerowithactivityField
            End Get
            Set
                Me.showzerowithactivityField = value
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
    Partial Public Class create_apterm
        
        ''' <summary>
        ''' In create_apterm the name is a child element; update_apterm and delete_apterm carry it
        ''' as an attribute instead.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Optional text, omitted when Nothing.
        ''' </summary>
        Private descriptionField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Shared nested type, also used by update_apterm, create_arterm and update_arterm, so a
        ''' change to due changes all four shapes.
        ''' </summary>
        Private dueField As due
        
        ''' <summary>
        ''' Same sharing as due: discount is the one type behind every create and update term class
        ''' here.
        ''' </summary>
        Private discountField As discount
        
        ''' <summary>
        ''' penalty likewise is shared by all four term classes.
        ''' </summary>
        Private penaltyField As penalty
        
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
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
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
        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                ' Storing Nothing drops the whole due element, not just its contents.
                Me.dueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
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
    Partial Public Class due
        
        ''' <summary>
        ''' Because XmlElement rather than XmlArray is applied to an array, each entry becomes its
        ''' own dueday element placed directly inside due, with no wrapper.
        ''' </summary>
        Private duedayField() As String
        
        ''' <summary>
        ''' dueday and duefrom are separate arrays; the class does not pair them by index or check
        ''' their lengths, and the serializer writes all dueday elements before any duefrom, so two
        ''' entries each come out as dueday, dueday, duefrom, duefrom.
        ''' </summary>
        Private duefromField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("dueday")>  _
        Public Property dueday() As String()
            Get
                Return Me.duedayField
            End Get
            Set
                ' A Nothing or empty array writes no dueday elements at all; there is no wrapper
                ' to leave behind.
                Me.duedayField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("duefrom")>  _
        Public Property duefrom() As String()
            Get
                Return Me.duefromField
            End Get
            Set
                Me.duefromField = value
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
    Partial Public Class discount
        
        ''' <summary>
        ''' Each of the five discount arrays is unwrapped in the same way as due's arrays: one
        ''' element per entry, directly under discount.
        ''' </summary>
        Private discdayField() As String
        
        ''' <summary>
        ''' Elements follow declaration order: all discday entries first, then all discfrom, and so
        ''' on through discgracedays.
        ''' </summary>
        Private discfromField() As String
        
        ''' <summary>
        ''' Amount values are text, written exactly as supplied.
        ''' </summary>
        Private discamountField() As String
        
        ''' <summary>
        ''' Separate from discamount; nothing here stops both being filled for the same entry.
        ''' </summary>
        Private discpercamnField() As String
        
        ''' <summary>
        ''' Declared last, so its elements close the discount element.
        ''' </summary>
        Private discgracedaysField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("discday")>  _
        Public Property discday() As String()
            Get
                Return Me.discdayField
            End Get
            Set
                Me.discdayField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("discfrom")>  _
        Public Property discfrom() As String()
            Get
                Return Me.discfromField
            End Get
            Set
                ' The array is stored by reference; changes to its entries after assignment show
                ' up in the output.
                Me.discfromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("discamount")>  _
        Public Property discamount() As String()
            Get
                Return Me.discamountField
            End Get
            Set
                Me.discamountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("discpercamn")>  _
        Public Property discpercamn() As String()
            Get
                Return Me.discpercamnField
            End Get
            Set
                Me.discpercamnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("discgracedays")>  _
        Public Property discgracedays() As String()
            Get
                Return Me.discgracedaysField
            End Get
            Set
                Me.discgracedaysField = value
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
    Partial Public Class penalty
        
        ''' <summary>
        ''' penalty follows the same unwrapped pattern: each array entry is its own child element
        ''' directly under penalty.
        ''' </summary>
        Private pen_typeField() As String
        
        ''' <summary>
        ''' The four arrays are independent; the class does not keep their lengths in step, so
        ''' missing entries in one simply produce fewer elements.
        ''' </summary>
        Private penamountField() As String
        
        ''' <summary>
        ''' Kept apart from penamount; whether both or one are used is not checked here.
        ''' </summary>
        Private penpercamnField() As String
        
        ''' <summary>
        ''' Grace days are text, so a value such as 5 is written as the string supplied.
        ''' </summary>
        Private pengracedaysField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("pen_type")>  _
        Public Property pen_type() As String()
            Get
                Return Me.pen_typeField
            End Get
            Set
                ' Assigning Nothing removes all pen_type elements from the output.
                Me.pen_typeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("penamount")>  _
        Public Property penamount() As String()
            Get
                Return Me.penamountField
            End Get
            Set
                Me.penamountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("penpercamn")>  _
        Public Property penpercamn() As String()
            Get
                Return Me.penpercamnField
            End Get
            Set
                Me.penpercamnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("pengracedays")>  _
        Public Property pengracedays() As String()
            Get
                Return Me.pengracedaysField
            End Get
            Set
                Me.pengracedaysField = value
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
    Partial Public Class update_apterm
        
        ''' <summary>
        ''' Same nested fields as create_apterm, but name is declared last and written as an
        ''' attribute instead of a child element.
        ''' </summary>
        Private descriptionField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Shared due type, so these elements match the create shape exactly.
        ''' </summary>
        Private dueField As due
        
        Private discountField As discount
        
        Private penaltyField As penalty
        
        ''' <summary>
        ''' Carried as an attribute of update_apterm, while description, status, due, discount and
        ''' penalty are its children.
        ''' </summary>
        Private nameField As String
        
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
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' A Nothing name omits the attribute from the element.
                Me.nameField = value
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
    Partial Public Class delete_apterm
        
        ''' <summary>
        ''' The only member of this class, written as an attribute, so the serialized element has no
        ''' children.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
    Partial Public Class create_arterm
        
        ''' <summary>
        ''' Same fields and order as create_apterm; the two differ only in class name and so in root
        ''' element name.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Uses the same shared due type as the payment-term classes above.
        ''' </summary>
        Private dueField As due
        
        Private discountField As discount
        
        Private penaltyField As penalty
        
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
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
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
        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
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
    Partial Public Class update_arterm
        
        ''' <summary>
        ''' Mirrors update_apterm, with name again moved to an attribute declared last.
        ''' </summary>
        Private descriptionField As String
        
        Private statusField As String
        
        Private dueField As due
        
        Private discountField As discount
        
        Private penaltyField As penalty
        
        ''' <summary>
        ''' Attribute on update_arterm rather than a child element.
        ''' </summary>
        Private nameField As String
        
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
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
    Partial Public Class delete_arterm
        
        ''' <summary>
        ''' Single attribute; the serialized delete_arterm element has no content.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
    Partial Public Class create_task
        
        ''' <summary>
        ''' The first of many task fields; XmlSerializer writes them as child elements in the
        ''' declared order, from taskname through customfields.
        ''' </summary>
        Private tasknameField As String
        
        ''' <summary>
        ''' Plain text id, omitted when Nothing.
        ''' </summary>
        Private projectidField As String
        
        ''' <summary>
        ''' Begin and end dates are nested element types, not strings; the class does not check that
        ''' the end follows the begin.
        ''' </summary>
        Private pbegindateField As pbegindate
        
        ''' <summary>
        ''' Written after pbegindate because of declaration order.
        ''' </summary>
        Private penddateField As penddate
        
        Private itemidField As String
        
        ''' <summary>
        ''' billable, ismilestone and utilized are flags stored as text, so their exact spelling is
        ''' whatever the caller sets.
        ''' </summary>
        Private billableField As String
        
        Private taskdescriptionField As String
        
        Private ismilestoneField As String
        
        Private utilizedField As String
        
        ''' <summary>
        ''' Priority is text, with no range enforced.
        ''' </summary>
        Private priorityField As String
        
        Private tasknoField As String
        
        Private taskstatusField As String
        
        ''' <summary>
        ''' The parent link is plain text; nothing here checks that it refers to an existing task.
        ''' </summary>
        Private parentkeyField As String
        
        ''' <summary>
        ''' Both quantities are text, so a value such as 12.5 is written as given, without rounding.
        ''' </summary>
        Private budgetqtyField As String
        
        Private estqtyField As String
        
        Private timetypeField As String
        
        ''' <summary>
        ''' Percentage kept as text, for example 40 or 40.5 as entered; no check keeps it between 0
        ''' and 100.
        ''' </summary>
        Private obspercentcompleteField As String
        
        ''' <summary>
        ''' Serialized in a taskresources wrapper with each string written as an employeeid child,
        ''' so an array of two ids becomes two employeeid elements inside one wrapper.
        ''' </summary>
        Private taskresourcesField() As String
        
        ''' <summary>
        ''' The same customfield wrapper shape as on the expense adjustment lines; a Nothing array
        ''' leaves it out.
        ''' </summary>
        Private customfieldsField() As customfield
        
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
                ' Returns the stored array as is; entries changed later are what get written.
                Return Me.taskresourcesField
            End Get
            Set
                ' An empty array writes an empty taskresources wrapper, while Nothing writes none.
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
                ' Declared last, so the customfields wrapper is the final child of the task
                ' element.
                Me.customfieldsField = value
            End Set
        End Property
    End Class
End Namespace
