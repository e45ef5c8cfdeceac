' Binds XML to objects through System.Xml.Serialization.XmlSerializer. Each public class maps to
' one XML element, and each public property maps to a child element named after the property,
' except line_num, which maps to an attribute. Every accessor only stores or returns a private
' backing field, so values pass through unchanged in both directions, and nothing here checks
' required fields, ranges or formats. Child values are themselves typed objects, so the XML inside
' each child comes from that type's own serialization. Instances share no state; the serializer
' writes child elements in the order the properties are declared, so moving a property moves its
' element in the output.
Option Strict On
Option Explicit On

Namespace API30

    ''' <summary>
    ''' Every class in this namespace carries these six attributes. Serializable lets runtime
    ''' formatters copy the private fields, while XmlSerializer ignores it and works through the
    ''' public properties. DebuggerStepThrough makes the debugger step over the one-line accessors,
    ''' and DesignerCategory("code") opens the class in the code editor. XmlRoot with Namespace ""
    ''' makes a standalone instance serialize as an element named after the class, in no namespace,
    ''' and IsNullable false marks that root as non-nillable. This class has thirteen children, and
    ''' the first of them is a two-way element choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class recurlineitem

        ''' <summary>
        ''' Typed Object because it holds either an accountlabel or a glaccountno instance. The
        ''' runtime type of the stored value decides which element name the serializer writes for
        ''' this slot.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The other twelve fields each back a single child element. None of them is initialized,
        ''' so a new instance starts with every child unset until a caller assigns it.
        ''' </summary>
        Private form1099Field As form1099

        Private amountField As amount

        Private memoField As memo

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private itemidField As itemid

        Private classidField As classid

        Private billableField As billable

        ''' <summary>
        ''' The two XmlElement attributes form a choice. Assigning a glaccountno writes a
        ''' &lt;glaccountno&gt; element, assigning an accountlabel writes &lt;accountlabel&gt;, and
        ''' Nothing writes neither. When reading, whichever of the two elements is present is
        ''' created as the matching type and stored here. Any other runtime type makes serialization
        ''' fail with InvalidOperationException. Item is declared first, so the chosen element comes
        ''' before form1099.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
        Public Property Item() As Object
            Get
                ' Under Option Strict, callers must cast the returned Object explicitly, for
                ' example with TryCast(line.Item, glaccountno), and test the result to learn which
                ' of the two elements was read.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' The setter accepts any object without a type check, so a wrong type is only
                ' caught later, when the serializer writes the parent.
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name comes from the property name, not from the type name. Renaming this
        ''' property renames the &lt;form1099&gt; element unless an XmlElement attribute with an
        ''' explicit name is added.
        ''' </summary>
        Public Property form1099() As form1099
            Get
                Return Me.form1099Field
            End Get
            Set(ByVal value As form1099)
                Me.form1099Field = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer only handles properties that have both a public getter and a public
        ''' setter. Removing or narrowing this setter would drop &lt;amount&gt; from both reading
        ''' and writing.
        ''' </summary>
        Public Property amount() As amount
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As amount)
                Me.amountField = value
            End Set
        End Property

        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        ''' <summary>
        ''' locationid, departmentid, projectid, customerid, vendorid and employeeid are written
        ''' here as six consecutive children. The same six appear in this relative order in all
        ''' three update classes further down, though there other children sit between them.
        ''' </summary>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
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

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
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

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        ''' <summary>
        ''' In this class itemid follows the id run, while in the update classes itemid is the first
        ''' child. Each class keeps its own order, so code that builds more than one kind should not
        ''' assume a shared layout.
        ''' </summary>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        ''' <summary>
        ''' billable is the last child written for this element. Placing a new property below it
        ''' adds the new child after billable.
        ''' </summary>
        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four children are written in the order vendorid, stockno, leadtime and econorderqty, with no
    ''' attributes or arrays. Like every class here, it relies on the implicit public parameterless
    ''' constructor, which XmlSerializer uses to create instances while reading. Adding only a
    ''' constructor that takes parameters would stop these objects from being deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class vendlineitem

        Private vendoridField As vendorid

        Private stocknoField As stockno

        Private leadtimeField As leadtime

        Private econorderqtyField As econorderqty

        ''' <summary>
        ''' The vendorid type is shared with recurlineitem and the update classes. The element name
        ''' is the same in each of them because every one of those properties is also called
        ''' vendorid.
        ''' </summary>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        Public Property stockno() As stockno
            Get
                Return Me.stocknoField
            End Get
            Set(ByVal value As stockno)
                Me.stocknoField = value
            End Set
        End Property

        Public Property leadtime() As leadtime
            Get
                Return Me.leadtimeField
            End Get
            Set(ByVal value As leadtime)
                Me.leadtimeField = value
            End Set
        End Property

        ''' <summary>
        ''' econorderqty is a different type and a different element name from economyorderqty in
        ''' whslineitem. The compiler will not accept one in place of the other.
        ''' </summary>
        Public Property econorderqty() As econorderqty
            Get
                Return Me.econorderqtyField
            End Get
            Set(ByVal value As econorderqty)
                Me.econorderqtyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Twenty children are written in a fixed order, from whsid through default_bin. The class has
    ''' no attributes and no arrays, so each child occurs at most once per element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class whslineitem

        ''' <summary>
        ''' whsid is declared first, so &lt;whsid&gt; is the first child in the output.
        ''' </summary>
        Private whsidField As whsid

        Private cycleField As cycle

        Private stdcostField As stdcost

        Private lastcostField As lastcost

        Private avgcostField As avgcost

        Private reordermethodField As reordermethod

        Private economyorderqtyField As economyorderqty

        Private reorderField As reorder

        Private minorderqtyField As minorderqty

        Private maxorderqtyField As maxorderqty

        Private minstockField As minstock

        Private maxstockField As maxstock

        Private datelastsoldField As datelastsold

        Private datelastrecvdField As datelastrecvd

        Private begbalqtyField As begbalqty

        Private begbalpriceField As begbalprice

        Private defaultsubsectionField As defaultsubsection

        Private default_aisleField As default_aisle

        Private default_rowField As default_row

        Private default_binField As default_bin

        Public Property whsid() As whsid
            Get
                Return Me.whsidField
            End Get
            Set(ByVal value As whsid)
                Me.whsidField = value
            End Set
        End Property

        Public Property cycle() As cycle
            Get
                Return Me.cycleField
            End Get
            Set(ByVal value As cycle)
                Me.cycleField = value
            End Set
        End Property

        ''' <summary>
        ''' stdcost, lastcost and avgcost are three unrelated types. Under Option Strict the
        ''' compiler rejects assigning a value of one to another's property, which guards against
        ''' swapping the three costs.
        ''' </summary>
        Public Property stdcost() As stdcost
            Get
                Return Me.stdcostField
            End Get
            Set(ByVal value As stdcost)
                Me.stdcostField = value
            End Set
        End Property

        Public Property lastcost() As lastcost
            Get
                Return Me.lastcostField
            End Get
            Set(ByVal value As lastcost)
                Me.lastcostField = value
            End Set
        End Property

        Public Property avgcost() As avgcost
            Get
                Return Me.avgcostField
            End Get
            Set(ByVal value As avgcost)
                Me.avgcostField = value
            End Set
        End Property

        ''' <summary>
        ''' reordermethod is stored as given. Nothing here checks it against the reorder or quantity
        ''' children that follow.
        ''' </summary>
        Public Property reordermethod() As reordermethod
            Get
                Return Me.reordermethodField
            End Get
            Set(ByVal value As reordermethod)
                Me.reordermethodField = value
            End Set
        End Property

        Public Property economyorderqty() As economyorderqty
            Get
                Return Me.economyorderqtyField
            End Get
            Set(ByVal value As economyorderqty)
                Me.economyorderqtyField = value
            End Set
        End Property

        Public Property reorder() As reorder
            Get
                Return Me.reorderField
            End Get
            Set(ByVal value As reorder)
                Me.reorderField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this class checks that minorderqty is at most maxorderqty. Each value is
        ''' stored independently and written even if the pair is inverted.
        ''' </summary>
        Public Property minorderqty() As minorderqty
            Get
                Return Me.minorderqtyField
            End Get
            Set(ByVal value As minorderqty)
                Me.minorderqtyField = value
            End Set
        End Property

        Public Property maxorderqty() As maxorderqty
            Get
                Return Me.maxorderqtyField
            End Get
            Set(ByVal value As maxorderqty)
                Me.maxorderqtyField = value
            End Set
        End Property

        ''' <summary>
        ''' The minstock and maxstock pair is handled the same way as the order-quantity pair: no
        ''' comparison takes place, and both are written as assigned.
        ''' </summary>
        Public Property minstock() As minstock
            Get
                Return Me.minstockField
            End Get
            Set(ByVal value As minstock)
                Me.minstockField = value
            End Set
        End Property

        Public Property maxstock() As maxstock
            Get
                Return Me.maxstockField
            End Get
            Set(ByVal value As maxstock)
                Me.maxstockField = value
            End Set
        End Property

        ''' <summary>
        ''' The date children are typed objects rather than DateTime values. No parsing or
        ''' formatting happens in these accessors, and the text written depends on the datelastsold
        ''' and datelastrecvd types.
        ''' </summary>
        Public Property datelastsold() As datelastsold
            Get
                Return Me.datelastsoldField
            End Get
            Set(ByVal value As datelastsold)
                Me.datelastsoldField = value
            End Set
        End Property

        Public Property datelastrecvd() As datelastrecvd
            Get
                Return Me.datelastrecvdField
            End Get
            Set(ByVal value As datelastrecvd)
                Me.datelastrecvdField = value
            End Set
        End Property

        ''' <summary>
        ''' begbalqty and begbalprice are kept separately. No total or product is computed from them
        ''' here.
        ''' </summary>
        Public Property begbalqty() As begbalqty
            Get
                Return Me.begbalqtyField
            End Get
            Set(ByVal value As begbalqty)
                Me.begbalqtyField = value
            End Set
        End Property

        Public Property begbalprice() As begbalprice
            Get
                Return Me.begbalpriceField
            End Get
            Set(ByVal value As begbalprice)
                Me.begbalpriceField = value
            End Set
        End Property

        Public Property defaultsubsection() As defaultsubsection
            Get
                Return Me.defaultsubsectionField
            End Get
            Set(ByVal value As defaultsubsection)
                Me.defaultsubsectionField = value
            End Set
        End Property

        ''' <summary>
        ''' Underscored names pass through unchanged, so this property produces a
        ''' &lt;default_aisle&gt; element. default_row and default_bin follow in that order as the
        ''' last two children.
        ''' </summary>
        Public Property default_aisle() As default_aisle
            Get
                Return Me.default_aisleField
            End Get
            Set(ByVal value As default_aisle)
                Me.default_aisleField = value
            End Set
        End Property

        Public Property default_row() As default_row
            Get
                Return Me.default_rowField
            End Get
            Set(ByVal value As default_row)
                Me.default_rowField = value
            End Set
        End Property

        Public Property default_bin() As default_bin
            Get
                Return Me.default_binField
            End Get
            Set(ByVal value As default_bin)
                Me.default_binField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Six children are written in the order componentkey, quantity, revpercent, delete_component,
    ''' kcdlvrstatus and kcrevdefstatus. No children are repeated and there are no attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class complineitem

        Private componentkeyField As componentkey

        Private quantityField As quantity

        Private revpercentField As revpercent

        ''' <summary>
        ''' delete_component is just another child element. Setting it removes nothing from this
        ''' object; the element is written like any other value.
        ''' </summary>
        Private delete_componentField As delete_component

        Private kcdlvrstatusField As kcdlvrstatus

        Private kcrevdefstatusField As kcrevdefstatus

        Public Property componentkey() As componentkey
            Get
                Return Me.componentkeyField
            End Get
            Set(ByVal value As componentkey)
                Me.componentkeyField = value
            End Set
        End Property

        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        Public Property revpercent() As revpercent
            Get
                Return Me.revpercentField
            End Get
            Set(ByVal value As revpercent)
                Me.revpercentField = value
            End Set
        End Property

        Public Property delete_component() As delete_component
            Get
                Return Me.delete_componentField
            End Get
            Set(ByVal value As delete_component)
                Me.delete_componentField = value
            End Set
        End Property

        ''' <summary>
        ''' The element names kcdlvrstatus and kcrevdefstatus are written exactly as the property
        ''' names are spelled.
        ''' </summary>
        Public Property kcdlvrstatus() As kcdlvrstatus
            Get
                Return Me.kcdlvrstatusField
            End Get
            Set(ByVal value As kcdlvrstatus)
                Me.kcdlvrstatusField = value
            End Set
        End Property

        Public Property kcrevdefstatus() As kcrevdefstatus
            Get
                Return Me.kcrevdefstatusField
            End Get
            Set(ByVal value As kcrevdefstatus)
                Me.kcrevdefstatusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Five children are written in the order cardnum, expirydate, cardtype, securitycode and
    ''' usedefaultcard. The accessors store and return each value unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class onlinecardpayment

        ''' <summary>
        ''' Held in memory as assigned. No masking or trimming happens in these accessors, and
        ''' runtime serialization enabled by Serializable includes this private field along with the
        ''' others.
        ''' </summary>
        Private cardnumField As cardnum

        Private expirydateField As expirydate

        Private cardtypeField As cardtype

        ''' <summary>
        ''' securitycode gets the same treatment as cardnum: no transformation takes place, and it
        ''' is written whenever it is set.
        ''' </summary>
        Private securitycodeField As securitycode

        Private usedefaultcardField As usedefaultcard

        Public Property cardnum() As cardnum
            Get
                Return Me.cardnumField
            End Get
            Set(ByVal value As cardnum)
                Me.cardnumField = value
            End Set
        End Property

        Public Property expirydate() As expirydate
            Get
                Return Me.expirydateField
            End Get
            Set(ByVal value As expirydate)
                Me.expirydateField = value
            End Set
        End Property

        Public Property cardtype() As cardtype
            Get
                Return Me.cardtypeField
            End Get
            Set(ByVal value As cardtype)
                Me.cardtypeField = value
            End Set
        End Property

        Public Property securitycode() As securitycode
            Get
                Return Me.securitycodeField
            End Get
            Set(ByVal value As securitycode)
                Me.securitycodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing ties usedefaultcard to the other fields. Setting it does not clear cardnum or
        ''' expirydate, and every child that is set is still written.
        ''' </summary>
        Public Property usedefaultcard() As usedefaultcard
            Get
                Return Me.usedefaultcardField
            End Get
            Set(ByVal value As usedefaultcard)
                Me.usedefaultcardField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Six children are written in the order bankname, accounttype, accountnumber, routingnumber,
    ''' accountholder and usedefaultaccount, with no attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class onlineachpayment

        Private banknameField As bankname

        Private accounttypeField As accounttype

        Private accountnumberField As accountnumber

        Private routingnumberField As routingnumber

        Private accountholderField As accountholder

        Private usedefaultaccountField As usedefaultaccount

        Public Property bankname() As bankname
            Get
                Return Me.banknameField
            End Get
            Set(ByVal value As bankname)
                Me.banknameField = value
            End Set
        End Property

        Public Property accounttype() As accounttype
            Get
                Return Me.accounttypeField
            End Get
            Set(ByVal value As accounttype)
                Me.accounttypeField = value
            End Set
        End Property

        ''' <summary>
        ''' accountnumber and routingnumber are typed objects. These accessors check no length or
        ''' digit format, so any value passes straight through to the XML.
        ''' </summary>
        Public Property accountnumber() As accountnumber
            Get
                Return Me.accountnumberField
            End Get
            Set(ByVal value As accountnumber)
                Me.accountnumberField = value
            End Set
        End Property

        Public Property routingnumber() As routingnumber
            Get
                Return Me.routingnumberField
            End Get
            Set(ByVal value As routingnumber)
                Me.routingnumberField = value
            End Set
        End Property

        Public Property accountholder() As accountholder
            Get
                Return Me.accountholderField
            End Get
            Set(ByVal value As accountholder)
                Me.accountholderField = value
            End Set
        End Property

        ''' <summary>
        ''' As with usedefaultcard, setting this leaves the bank fields untouched, and any of them
        ''' that are set are written alongside it.
        ''' </summary>
        Public Property usedefaultaccount() As usedefaultaccount
            Get
                Return Me.usedefaultaccountField
            End Get
            Set(ByVal value As usedefaultaccount)
                Me.usedefaultaccountField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Twenty-four children are written in declaration order, plus a line_num attribute on the
    ''' start tag. Two of the children are wrapped repeating groups, itemdetails and customfields.
    ''' The rest occur at most once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class updatesotransitem

        ''' <summary>
        ''' bundlenumber is the first child in the output, ahead of itemid.
        ''' </summary>
        Private bundlenumberField As bundlenumber

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private taxableField As taxable

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private priceField As price

        Private discsurchargememoField As discsurchargememo

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private memoField As memo

        ''' <summary>
        ''' This array backs the wrapped &lt;itemdetails&gt; group. It starts as Nothing, so the
        ''' group is absent until an array is assigned.
        ''' </summary>
        Private itemdetailsField() As itemdetail

        ''' <summary>
        ''' This array backs the wrapped &lt;customfields&gt; group and follows the same rules as
        ''' itemdetails.
        ''' </summary>
        Private customfieldsField() As customfield

        Private revrectemplateField As revrectemplate

        Private revrecstartdateField As revrecstartdate

        Private revrecenddateField As revrecenddate

        Private renewalmacroField As renewalmacro

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        Private fulfillmentstatusField As fulfillmentstatus

        ''' <summary>
        ''' This plain String backs an XML attribute rather than an element. Because it is a String,
        ''' any text is accepted, not just digits.
        ''' </summary>
        Private line_numField As String

        Public Property bundlenumber() As bundlenumber
            Get
                Return Me.bundlenumberField
            End Get
            Set(ByVal value As bundlenumber)
                Me.bundlenumberField = value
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

        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        Public Property taxable() As taxable
            Get
                Return Me.taxableField
            End Get
            Set(ByVal value As taxable)
                Me.taxableField = value
            End Set
        End Property

        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        Public Property price() As price
            Get
                Return Me.priceField
            End Get
            Set(ByVal value As price)
                Me.priceField = value
            End Set
        End Property

        Public Property discsurchargememo() As discsurchargememo
            Get
                Return Me.discsurchargememoField
            End Get
            Set(ByVal value As discsurchargememo)
                Me.discsurchargememoField = value
            End Set
        End Property

        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem wraps the entries. Two entries produce
        ''' &lt;itemdetails&gt;&lt;itemdetail&gt;…&lt;/itemdetail&gt;&lt;itemdetail&gt;…&lt;/itemdetail&gt;&lt;/itemdetails&gt;.
        ''' A zero-length array writes an empty &lt;itemdetails/&gt;, and Nothing writes no wrapper.
        ''' IsNullable false means a Nothing entry is left out instead of being written with
        ''' xsi:nil. When reading, the serializer builds a new array sized to the entries it finds.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>  _
        Public Property itemdetails() As itemdetail()
            Get
                ' The stored array itself is returned, so replacing an entry in the returned array
                ' changes what this object will serialize.
                Return Me.itemdetailsField
            End Get
            Set(ByVal value As itemdetail())
                Me.itemdetailsField = value
            End Set
        End Property

        ''' <summary>
        ''' The same wrapping applies here: each entry becomes a &lt;customfield&gt; inside a single
        ''' &lt;customfields&gt; element, and Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        Public Property revrectemplate() As revrectemplate
            Get
                Return Me.revrectemplateField
            End Get
            Set(ByVal value As revrectemplate)
                Me.revrectemplateField = value
            End Set
        End Property

        ''' <summary>
        ''' revrecstartdate and revrecenddate are not compared with each other, so an end before the
        ''' start is stored and written as given.
        ''' </summary>
        Public Property revrecstartdate() As revrecstartdate
            Get
                Return Me.revrecstartdateField
            End Get
            Set(ByVal value As revrecstartdate)
                Me.revrecstartdateField = value
            End Set
        End Property

        Public Property revrecenddate() As revrecenddate
            Get
                Return Me.revrecenddateField
            End Get
            Set(ByVal value As revrecenddate)
                Me.revrecenddateField = value
            End Set
        End Property

        Public Property renewalmacro() As renewalmacro
            Get
                Return Me.renewalmacroField
            End Get
            Set(ByVal value As renewalmacro)
                Me.renewalmacroField = value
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

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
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

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        ''' <summary>
        ''' fulfillmentstatus is the last child element. The line_num attribute below does not count
        ''' as a child.
        ''' </summary>
        Public Property fulfillmentstatus() As fulfillmentstatus
            Get
                Return Me.fulfillmentstatusField
            End Get
            Set(ByVal value As fulfillmentstatus)
                Me.fulfillmentstatusField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute places this on the start tag, so it is written before every child even
        ''' though it is declared last. With line_num set to "3" the output begins
        ''' &lt;updatesotransitem line_num="3"&gt;, and Nothing leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set(ByVal value As String)
                ' No uniqueness or numeric check takes place. Two items given the same line_num
                ' are both written with that value.
                Me.line_numField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class has eighteen children plus the line_num attribute. Compared with
    ''' updatesotransitem it lacks bundlenumber, discsurchargememo, the three revrec children,
    ''' renewalmacro and fulfillmentstatus, and it adds billable as its last child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class updatepotransitem

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private taxableField As taxable

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private priceField As price

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private memoField As memo

        ''' <summary>
        ''' Each instance owns its own array references. Assigning the same array to two items makes
        ''' both serialize the same entries.
        ''' </summary>
        Private itemdetailsField() As itemdetail

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        Private billableField As billable

        Private line_numField As String

        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        Public Property taxable() As taxable
            Get
                Return Me.taxableField
            End Get
            Set(ByVal value As taxable)
                Me.taxableField = value
            End Set
        End Property

        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        Public Property price() As price
            Get
                Return Me.priceField
            End Get
            Set(ByVal value As price)
                Me.priceField = value
            End Set
        End Property

        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapping works as in updatesotransitem: &lt;itemdetails&gt; holds one &lt;itemdetail&gt;
        ''' per non-Nothing entry, an empty array gives an empty wrapper, and Nothing gives no
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>  _
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set(ByVal value As itemdetail())
                Me.itemdetailsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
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

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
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

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        ''' <summary>
        ''' billable is written after classid and is the final child of this element.
        ''' </summary>
        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
            End Set
        End Property

        ''' <summary>
        ''' This attribute behaves the same as in updatesotransitem: it is written on the start tag,
        ''' for example &lt;updatepotransitem line_num="1"&gt;, and Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set(ByVal value As String)
                Me.line_numField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class has fifteen children plus the line_num attribute. It uses cost where the other
    ''' two update classes use price, and it has no taxable or memo child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class updateictransitem

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        ''' <summary>
        ''' cost takes the place of the price child and sits between unit and locationid in the
        ''' output order.
        ''' </summary>
        Private costField As cost

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private itemdetailsField() As itemdetail

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        Private line_numField As String

        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        Public Property cost() As cost
            Get
                Return Me.costField
            End Get
            Set(ByVal value As cost)
                Me.costField = value
            End Set
        End Property

        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapping works as in the other update classes. Here &lt;itemdetails&gt; follows
        ''' departmentid directly, because no memo child comes between them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>  _
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set(ByVal value As itemdetail())
                Me.itemdetailsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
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

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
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

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        ''' <summary>
        ''' As in the other two update classes, this is written on the start tag and omitted when
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set(ByVal value As String)
                Me.line_numField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four children are written in the order companyname, contactname, mailaddress and phone1,
    ''' with no attributes or arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class checkinfocontact

        Private companynameField As companyname

        Private contactnameField As contactname

        ''' <summary>
        ''' mailaddress is a single typed child. Whatever nested elements it has come from the
        ''' mailaddress type, not from this class.
        ''' </summary>
        Private mailaddressField As mailaddress

        ''' <summary>
        ''' The element name is phone1 exactly as spelled, and this class declares no other phone
        ''' child.
        ''' </summary>
        Private phone1Field As phone1

        Public Property companyname() As companyname
            Get
                Return Me.companynameField
            End Get
            Set(ByVal value As companyname)
                Me.companynameField = value
            End Set
        End Property

        Public Property contactname() As contactname
            Get
                Return Me.contactnameField
            End Get
            Set(ByVal value As contactname)
                Me.contactnameField = value
            End Set
        End Property

        Public Property mailaddress() As mailaddress
            Get
                Return Me.mailaddressField
            End Get
            Set(ByVal value As mailaddress)
                Me.mailaddressField = value
            End Set
        End Property

        Public Property phone1() As phone1
            Get
                Return Me.phone1Field
            End Get
            Set(ByVal value As phone1)
                Me.phone1Field = value
            End Set
        End Property
    End Class

End Namespace
