' Maps request elements of the api.v2.1 XML namespace onto classes that XmlSerializer can read and
' write: item updates with their warehouse and component line items, item deletion, and the
' create, update and delete payloads for the sopricelist, popricelist, invpricelistentry,
' vsoepricelist and vsoeitempricelist records. A caller builds one root object, fills its
' properties and hands it to the serializer, which turns each non-null property into a child
' element or, where marked, an attribute named exactly as the property. Nested classes such as
' whslineitem and complineitem reach the XML only through the array properties of update_item. The
' only state is each instance's own fields, and no call order is imposed beyond filling properties
' before serializing. Option Strict Off lets this file use late binding and implicit narrowing
' conversions, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class whslineitem
    
    ''' <summary>
    ''' Every whslineitem value is held as a plain String, so whatever text the caller puts here is
    ''' written verbatim as the element content. No numeric, date or code validation happens in this
    ''' class. The class is also marked as a root with its own namespace, but update_item uses it as
    ''' a repeated &lt;whslineitem&gt; child inside its whslineitems wrapper.
    ''' </summary>
    Private whsidField As String
    
    ''' <summary>
    ''' A null cycle, like any null String property here, is left out of the output entirely rather
    ''' than written as an empty or nil element. A partially filled line item therefore produces
    ''' only the elements that were set.
    ''' </summary>
    Private cycleField As String
    
    ''' <summary>
    ''' The cost fields are strings, so the serializer applies no number formatting or culture. The
    ''' caller decides the exact text, for example "12.50" rather than "12,50", and it goes out
    ''' unchanged as &lt;stdcost&gt;12.50&lt;/stdcost&gt;.
    ''' </summary>
    Private stdcostField As String
    
    Private lastcostField As String
    
    Private avgcostField As String
    
    ''' <summary>
    ''' reordermethod is accepted as any text. The class carries no enum or list of allowed values,
    ''' so a wrong spelling is only caught, if at all, by whatever consumes the XML.
    ''' </summary>
    Private reordermethodField As String
    
    Private economyorderqtyField As String
    
    Private reorderField As String
    
    ''' <summary>
    ''' minorderqty, maxorderqty, minstock and maxstock are independent strings. Nothing here checks
    ''' that a minimum is below its maximum, or that either is numeric.
    ''' </summary>
    Private minorderqtyField As String
    
    Private maxorderqtyField As String
    
    Private minstockField As String
    
    Private maxstockField As String
    
    ''' <summary>
    ''' Unlike the string fields, this holds an instance of the datelastsold class, which is
    ''' serialized as a nested &lt;datelastsold&gt; element whose inner content that class defines.
    ''' Leaving it Nothing omits the element.
    ''' </summary>
    Private datelastsoldField As datelastsold
    
    ''' <summary>
    ''' Like datelastsoldField, this nested object is written as its own &lt;datelastrecvd&gt;
    ''' element only when it is not Nothing.
    ''' </summary>
    Private datelastrecvdField As datelastrecvd
    
    ''' <summary>
    ''' The beginning-balance quantity and price are also plain strings, written without conversion.
    ''' </summary>
    Private begbalqtyField As String
    
    Private begbalpriceField As String
    
    Private defaultsubsectionField As String
    
    ''' <summary>
    ''' The underscore is part of the element name, because the serializer uses the property name
    ''' default_aisle as written, giving &lt;default_aisle&gt;. Renaming the property would change
    ''' the XML the consumer receives.
    ''' </summary>
    Private default_aisleField As String
    
    Private default_rowField As String
    
    Private default_binField As String
    
    '''<remarks/>
    Public Property whsid() As String
        Get
            ' Each accessor only reads or writes its backing field, so a property holds exactly
            ' what was last assigned. Setting whsid = "W1" and serializing yields
            ' <whsid>W1</whsid>.
            Return Me.whsidField
        End Get
        Set
            Me.whsidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property cycle() As String
        Get
            Return Me.cycleField
        End Get
        Set
            Me.cycleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property stdcost() As String
        Get
            Return Me.stdcostField
        End Get
        Set
            Me.stdcostField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property lastcost() As String
        Get
            Return Me.lastcostField
        End Get
        Set
            Me.lastcostField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property avgcost() As String
        Get
            Return Me.avgcostField
        End Get
        Set
            Me.avgcostField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property reordermethod() As String
        Get
            Return Me.reordermethodField
        End Get
        Set
            Me.reordermethodField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property economyorderqty() As String
        Get
            Return Me.economyorderqtyField
        End Get
        Set
            Me.economyorderqtyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property reorder() As String
        Get
            Return Me.reorderField
        End Get
        Set
            Me.reorderField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property minorderqty() As String
        Get
            Return Me.minorderqtyField
        End Get
        Set
            Me.minorderqtyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxorderqty() As String
        Get
            Return Me.maxorderqtyField
        End Get
        Set
            Me.maxorderqtyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property minstock() As String
        Get
            Return Me.minstockField
        End Get
        Set
            Me.minstockField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxstock() As String
        Get
            Return Me.maxstockField
        End Get
        Set
            Me.maxstockField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property datelastsold() As datelastsold
        Get
            Return Me.datelastsoldField
        End Get
        Set
            Me.datelastsoldField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property datelastrecvd() As datelastrecvd
        Get
            Return Me.datelastrecvdField
        End Get
        Set
            Me.datelastrecvdField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property begbalqty() As String
        Get
            Return Me.begbalqtyField
        End Get
        Set
            Me.begbalqtyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property begbalprice() As String
        Get
            Return Me.begbalpriceField
        End Get
        Set
            Me.begbalpriceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property defaultsubsection() As String
        Get
            Return Me.defaultsubsectionField
        End Get
        Set
            Me.defaultsubsectionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property default_aisle() As String
        Get
            Return Me.default_aisleField
        End Get
        Set
            Me.default_aisleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property default_row() As String
        Get
            Return Me.default_rowField
        End Get
        Set
            Me.default_rowField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property default_bin() As String
        Get
            Return Me.default_binField
        End Get
        Set
            Me.default_binField = value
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
Partial Public Class complineitem
    
    ''' <summary>
    ''' complineitem values appear in the XML only as &lt;complineitem&gt; entries inside
    ''' update_item's complineitems wrapper. Each non-null string below becomes a child element of
    ''' the same name.
    ''' </summary>
    Private componentkeyField As String
    
    ''' <summary>
    ''' quantity and revpercent are strings, so values such as "2" or "33.3" are sent exactly as
    ''' given, with no range or sum check across components.
    ''' </summary>
    Private quantityField As String
    
    Private revpercentField As String
    
    ''' <summary>
    ''' delete_component is ordinary element text and does not remove anything on its own. Its
    ''' meaning depends entirely on the receiver of the XML.
    ''' </summary>
    Private delete_componentField As String
    
    ''' <summary>
    ''' kcdlvrstatus and kcrevdefstatus are free text, like every other field of this class.
    ''' </summary>
    Private kcdlvrstatusField As String
    
    Private kcrevdefstatusField As String
    
    '''<remarks/>
    Public Property componentkey() As String
        Get
            ' The getter hands back the stored reference unchanged, and a Nothing here keeps
            ' <componentkey> out of the output.
            Return Me.componentkeyField
        End Get
        Set
            Me.componentkeyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set
            Me.quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property revpercent() As String
        Get
            Return Me.revpercentField
        End Get
        Set
            Me.revpercentField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property delete_component() As String
        Get
            Return Me.delete_componentField
        End Get
        Set
            Me.delete_componentField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property kcdlvrstatus() As String
        Get
            Return Me.kcdlvrstatusField
        End Get
        Set
            Me.kcdlvrstatusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property kcrevdefstatus() As String
        Get
            Return Me.kcrevdefstatusField
        End Get
        Set
            Me.kcrevdefstatusField = value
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
Partial Public Class delete_item
    
    ''' <summary>
    ''' The XmlAttribute marker on itemid makes it an attribute of the element rather than a child.
    ''' Setting itemid = "A100" therefore serializes to an empty element like &lt;delete_item
    ''' itemid="A100" /&gt;, and leaving it Nothing omits the attribute, giving a bare
    ''' &lt;delete_item /&gt;.
    ''' </summary>
    Private itemidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property itemid() As String
        Get
            ' The item identifier is this class's only member, so the whole request is carried by
            ' this one attribute value.
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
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
Partial Public Class update_item
    
    ''' <summary>
    ''' Every string in update_item is omitted from the output when Nothing. Only the properties the
    ''' caller actually assigns are written, so one instance can describe a partial change such as
    ''' just a new name.
    ''' </summary>
    Private nameField As String
    
    ''' <summary>
    ''' status is free text. This class has no fixed list of states.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' enable_bins and taxable look like flags but are strings, so the caller chooses the exact
    ''' literal that gets written.
    ''' </summary>
    Private enable_binsField As String
    
    Private extended_descriptionField As String
    
    Private productlineidField As String
    
    Private substituteidField As String
    
    ''' <summary>
    ''' ship_weight, standard_cost and base_price are plain text, so precision and decimal separator
    ''' come straight from the caller's string.
    ''' </summary>
    Private ship_weightField As String
    
    Private taxableField As String

    Private standard_costField As String

    Private base_priceField As String

    Private standard_unitField As String

    Private purchase_unitField As String

    ''' <summary>
    ''' Each unit factor is separate text from its unit name. Nothing here keeps purchase_unit and
    ''' purchase_unit_factor consistent, or checks that the factor is numeric.
    ''' </summary>
    Private purchase_unit_factorField As String

    Private sales_unitField As String

    Private sales_unit_factorField As String

    Private default_warehouseField As String

    Private glgroupField As String

    Private noteField As String
    
    ''' <summary>
    ''' The three precision fields are strings as well, so a value such as "2" is written verbatim
    ''' and is not checked to be a whole number.
    ''' </summary>
    Private inventory_precisionField As String
    
    Private purchasing_precisionField As String
    
    Private sales_precisionField As String
    
    Private upcField As String
    
    ''' <summary>
    ''' hasstartenddates, term_period, defaultnoofperiods and computepriceforshortterm are
    ''' independent strings. No rule in this class ties one to another.
    ''' </summary>
    Private hasstartenddatesField As String
    
    Private term_periodField As String
    
    Private defaultnoofperiodsField As String
    
    Private computepriceforshorttermField As String
    
    ''' <summary>
    ''' itaxgroup holds an object of the itaxgroup class, written as a nested element only when not
    ''' Nothing.
    ''' </summary>
    Private itaxgroupField As itaxgroup
    
    Private revenue_postingField As String
    
    ''' <summary>
    ''' Arrays marked with XmlArrayItem are written as a wrapper element named after the property,
    ''' holding one child per entry. Two vendor lines give
    ''' &lt;vendlineitems&gt;&lt;vendlineitem&gt;…&lt;/vendlineitem&gt;&lt;vendlineitem&gt;…&lt;/vendlineitem&gt;&lt;/vendlineitems&gt;.
    ''' A Nothing array omits the wrapper, while a zero-length array writes an empty
    ''' &lt;vendlineitems /&gt;. Because IsNullable is False, each entry is expected to be non-null.
    ''' </summary>
    Private vendlineitemsField() As vendlineitem
    
    ''' <summary>
    ''' The warehouse lines become
    ''' &lt;whslineitems&gt;&lt;whslineitem&gt;…&lt;/whslineitem&gt;&lt;/whslineitems&gt;, each
    ''' entry serialized from the fields of whslineitem.
    ''' </summary>
    Private whslineitemsField() As whslineitem
    
    ''' <summary>
    ''' Component lines follow the same wrapper pattern with &lt;complineitem&gt; children built
    ''' from complineitem objects.
    ''' </summary>
    Private complineitemsField() As complineitem
    
    Private taxcodeField As String
    
    Private vsoecategoryField As String
    
    Private vsoedlvrstatusField As String
    
    Private vsoerevdefstatusField As String
    
    ''' <summary>
    ''' The account fields are string references written verbatim. Nothing here checks that an
    ''' account exists or matches its purpose.
    ''' </summary>
    Private incomeaccountField As String
    
    Private invaccountField As String
    
    Private expenseaccountField As String
    
    Private cogsaccountField As String
    
    Private offsetoeglaccountField As String
    
    Private offsetpoglaccountField As String
    
    Private defrevaccountField As String
    
    Private uomgrpField As String
    
    ''' <summary>
    ''' Custom fields are sent as
    ''' &lt;customfields&gt;&lt;customfield&gt;…&lt;/customfield&gt;&lt;/customfields&gt;, and the
    ''' same rules hold as for the other arrays: Nothing omits the wrapper, while an empty array
    ''' writes an empty wrapper.
    ''' </summary>
    Private customfieldsField() As customfield
    
    ''' <summary>
    ''' itemid is declared last but is marked XmlAttribute, so it always goes on the
    ''' &lt;update_item&gt; start tag rather than among the child elements. For example, setting
    ''' itemid = "A100" and name = "Widget" yields &lt;update_item
    ''' itemid="A100"&gt;&lt;name&gt;Widget&lt;/name&gt;&lt;/update_item&gt;.
    ''' </summary>
    Private itemidField As String
    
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
    Public Property enable_bins() As String
        Get
            Return Me.enable_binsField
        End Get
        Set
            Me.enable_binsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property extended_description() As String
        Get
            Return Me.extended_descriptionField
        End Get
        Set
            Me.extended_descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property productlineid() As String
        Get
            Return Me.productlineidField
        End Get
        Set
            Me.productlineidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property substituteid() As String
        Get
            Return Me.substituteidField
        End Get
        Set
            Me.substituteidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ship_weight() As String
        Get
            Return Me.ship_weightField
        End Get
        Set
            Me.ship_weightField = value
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
    Public Property standard_cost() As String
        Get
            Return Me.standard_costField
        End Get
        Set
            Me.standard_costField = value
        End Set
    End Property

    '''<remarks/>
    Public Property base_price() As String
        Get
            Return Me.base_priceField
        End Get
        Set
            Me.base_priceField = value
        End Set
    End Property

    '''<remarks/>
    Public Property standard_unit() As String
        Get
            Return Me.standard_unitField
        End Get
        Set
            Me.standard_unitField = value
        End Set
    End Property

    '''<remarks/>
    Public Property purchase_unit() As String
        Get
            Return Me.purchase_unitField
        End Get
        Set
            Me.purchase_unitField = value
        End Set
    End Property

    '''<remarks/>
    Public Property purchase_unit_factor() As String
        Get
            Return Me.purchase_unit_factorField
        End Get
        Set
            Me.purchase_unit_factorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property sales_unit() As String
        Get
            Return Me.sales_unitField
        End Get
        Set
            Me.sales_unitField = value
        End Set
    End Property

    '''<remarks/>
    Public Property sales_unit_factor() As String
        Get
            Return Me.sales_unit_factorField
        End Get
        Set
            Me.sales_unit_factorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property default_warehouse() As String
        Get
            Return Me.default_warehouseField
        End Get
        Set
            Me.default_warehouseField = value
        End Set
    End Property

    '''<remarks/>
    Public Property glgroup() As String
        Get
            Return Me.glgroupField
        End Get
        Set
            Me.glgroupField = value
        End Set
    End Property

    '''<remarks/>
    Public Property note() As String
        Get
            Return Me.noteField
        End Get
        Set
            Me.noteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property inventory_precision() As String
        Get
            Return Me.inventory_precisionField
        End Get
        Set
            Me.inventory_precisionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property purchasing_precision() As String
        Get
            Return Me.purchasing_precisionField
        End Get
        Set
            Me.purchasing_precisionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property sales_precision() As String
        Get
            Return Me.sales_precisionField
        End Get
        Set
            Me.sales_precisionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property upc() As String
        Get
            Return Me.upcField
        End Get
        Set
            Me.upcField = value
        End Set
    End Property

    '''<remarks/>
    Public Property hasstartenddates() As String
        Get
            Return Me.hasstartenddatesField
        End Get
        Set
            Me.hasstartenddatesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property term_period() As String
        Get
            Return Me.term_periodField
        End Get
        Set
            Me.term_periodField = value
        End Set
    End Property

    '''<remarks/>
    Public Property defaultnoofperiods() As String
        Get
            Return Me.defaultnoofperiodsField
        End Get
        Set
            Me.defaultnoofperiodsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property computepriceforshortterm() As String
        Get
            Return Me.computepriceforshorttermField
        End Get
        Set
            Me.computepriceforshorttermField = value
        End Set
    End Property

    '''<remarks/>
    Public Property itaxgroup() As itaxgroup
        Get
            Return Me.itaxgroupField
        End Get
        Set
            Me.itaxgroupField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property revenue_posting() As String
        Get
            Return Me.revenue_postingField
        End Get
        Set
            Me.revenue_postingField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("vendlineitem", IsNullable:=false)>  _
    Public Property vendlineitems() As vendlineitem()
        Get
            ' The getter returns the stored array itself, not a copy, so changing an element of
            ' the returned array changes what this object will serialize.
            Return Me.vendlineitemsField
        End Get
        Set
            Me.vendlineitemsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("whslineitem", IsNullable:=false)>  _
    Public Property whslineitems() As whslineitem()
        Get
            ' Like vendlineitems, this exposes the stored array directly. Assigning a new array
            ' replaces the earlier one entirely rather than appending to it.
            Return Me.whslineitemsField
        End Get
        Set
            Me.whslineitemsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("complineitem", IsNullable:=false)>  _
    Public Property complineitems() As complineitem()
        Get
            ' Replacing this array, or setting it to Nothing, is the only way to change which
            ' component lines are sent.
            Return Me.complineitemsField
        End Get
        Set
            Me.complineitemsField = value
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
    Public Property vsoecategory() As String
        Get
            Return Me.vsoecategoryField
        End Get
        Set
            Me.vsoecategoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vsoedlvrstatus() As String
        Get
            Return Me.vsoedlvrstatusField
        End Get
        Set
            Me.vsoedlvrstatusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vsoerevdefstatus() As String
        Get
            Return Me.vsoerevdefstatusField
        End Get
        Set
            Me.vsoerevdefstatusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property incomeaccount() As String
        Get
            Return Me.incomeaccountField
        End Get
        Set
            Me.incomeaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property invaccount() As String
        Get
            Return Me.invaccountField
        End Get
        Set
            Me.invaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property expenseaccount() As String
        Get
            Return Me.expenseaccountField
        End Get
        Set
            Me.expenseaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property cogsaccount() As String
        Get
            Return Me.cogsaccountField
        End Get
        Set
            Me.cogsaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property offsetoeglaccount() As String
        Get
            Return Me.offsetoeglaccountField
        End Get
        Set
            Me.offsetoeglaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property offsetpoglaccount() As String
        Get
            Return Me.offsetpoglaccountField
        End Get
        Set
            Me.offsetpoglaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property defrevaccount() As String
        Get
            Return Me.defrevaccountField
        End Get
        Set
            Me.defrevaccountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property uomgrp() As String
        Get
            Return Me.uomgrpField
        End Get
        Set
            Me.uomgrpField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            ' As with the other arrays, the caller owns the array instance that is returned and
            ' assigned here.
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property itemid() As String
        Get
            ' Storing Nothing drops the itemid attribute from the update_item start tag.
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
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
Partial Public Class create_sopricelist
    
    ''' <summary>
    ''' In create_sopricelist, name is an ordinary child element, whereas the update and delete
    ''' classes for this record carry name as an attribute.
    ''' </summary>
    Private nameField As String
    
    ''' <summary>
    ''' datefrom and dateto hold objects of the datefrom and dateto classes, written as nested
    ''' elements only when set.
    ''' </summary>
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    ''' <summary>
    ''' status is free text, sent only when not Nothing.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' The field starts at the [false] member, the same value named in DefaultValue on the
    ''' property. A new object and one read from XML without the attribute therefore both hold
    ''' [false], and the serializer writes nothing for it in either case. The brackets only escape
    ''' the keyword False as a member name.
    ''' </summary>
    Private ignoreduplicatesField As create_sopricelistIgnoreduplicates = create_sopricelistIgnoreduplicates.[false]
    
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
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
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
     System.ComponentModel.DefaultValueAttribute(create_sopricelistIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_sopricelistIgnoreduplicates
        Get
            ' Because of DefaultValue, the serializer skips the ignoreduplicates attribute while
            ' it equals [false]. The attribute appears on the <create_sopricelist> start tag only
            ' when the caller assigns a different member of create_sopricelistIgnoreduplicates.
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
Partial Public Class delete_sopricelist
    
    ''' <summary>
    ''' Deleting a sopricelist needs only the name, sent as an attribute, for example
    ''' &lt;delete_sopricelist name="Retail" /&gt;.
    ''' </summary>
    Private nameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property name() As String
        Get
            ' With name left as Nothing, the element is written without any attribute.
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
Partial Public Class update_sopricelist
    
    ''' <summary>
    ''' update_sopricelist carries the changed values as child elements, while the name is an
    ''' attribute on its start tag. There is no ignoreduplicates flag in the update form.
    ''' </summary>
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    ''' <summary>
    ''' A null status is left out, so an update can change only the dates, only the status, or both.
    ''' </summary>
    Private statusField As String
    
    Private nameField As String
    
    '''<remarks/>
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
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
    Public Property name() As String
        Get
            ' The XmlAttribute on name puts it on the start tag, as in <update_sopricelist
            ' name="Retail"><status>…</status></update_sopricelist>.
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
Partial Public Class create_popricelist
    
    ''' <summary>
    ''' create_popricelist has the same shape as create_sopricelist, a name, a date range, a status
    ''' and an ignoreduplicates attribute, but it uses its own enum type and its own root element
    ''' name.
    ''' </summary>
    Private nameField As String
    
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    Private statusField As String
    
    ''' <summary>
    ''' The initializer matches the DefaultValue on the property, so the ignoreduplicates attribute
    ''' stays out of the XML until it is set to a member other than [false].
    ''' </summary>
    Private ignoreduplicatesField As create_popricelistIgnoreduplicates = create_popricelistIgnoreduplicates.[false]
    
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
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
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
     System.ComponentModel.DefaultValueAttribute(create_popricelistIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_popricelistIgnoreduplicates
        Get
            ' The value is only written when it differs from
            ' create_popricelistIgnoreduplicates.[false], following the DefaultValue rule.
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
Partial Public Class delete_popricelist
    
    ''' <summary>
    ''' delete_popricelist carries only the name attribute, for example &lt;delete_popricelist
    ''' name="Vendor A" /&gt;.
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
Partial Public Class update_popricelist
    
    ''' <summary>
    ''' In update_popricelist, the date range and status are optional child elements, while the name
    ''' is an attribute.
    ''' </summary>
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    Private statusField As String
    
    Private nameField As String
    
    '''<remarks/>
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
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
    Public Property name() As String
        Get
            ' Because name is an attribute, it is written on the start tag whatever its position
            ' among the properties.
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
Partial Public Class create_invpricelistentry
    
    ''' <summary>
    ''' pricelistid is a child element naming the list that the entry belongs to. It is plain text
    ''' and is not checked against any list.
    ''' </summary>
    Private pricelistidField As String
    
    ''' <summary>
    ''' This single string is written under one of two element names, itemid or productlineid. Both
    ''' candidates are typed String, so the serializer cannot choose between them by type and reads
    ''' ItemElementName to decide.
    ''' </summary>
    Private itemField As String
    
    ''' <summary>
    ''' This holds the choice for Item. Because the property is marked XmlIgnore, the choice never
    ''' appears in the XML itself. Left unassigned, it holds the enum's zero value, so the name
    ''' chosen is whatever that member maps to.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType8
    
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    ''' <summary>
    ''' Like the other fields, the minimum and maximum quantities are text. No check here keeps the
    ''' minimum at or below the maximum.
    ''' </summary>
    Private minimum_quantityField As String
    
    Private maximum_quantityField As String
    
    ''' <summary>
    ''' value, valuetype and fixed are strings, so the meaning of value, whether an amount or a
    ''' percentage, comes only from the valuetype text the caller supplies.
    ''' </summary>
    Private valueField As String
    
    Private valuetypeField As String
    
    Private fixedField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' ignoreduplicates is initialized to [false], in line with its DefaultValue, so the attribute
    ''' is omitted unless it is changed.
    ''' </summary>
    Private ignoreduplicatesField As create_invpricelistentryIgnoreduplicates = create_invpricelistentryIgnoreduplicates.[false]
    
    '''<remarks/>
    Public Property pricelistid() As String
        Get
            Return Me.pricelistidField
        End Get
        Set
            Me.pricelistidField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("itemid", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("productlineid", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            ' On writing, the serializer emits Item under the element name selected by
            ' ItemElementName. With Item = "A100" and the productlineid member chosen, it writes
            ' <productlineid>A100</productlineid>. On reading, it fills Item from whichever of the
            ' two elements is present and sets ItemElementName to match.
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType8
        Get
            ' The ItemChoiceType8 member set here must be the one named after the wanted element.
            ' Changing only Item without setting this keeps the previously chosen element name.
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property minimum_quantity() As String
        Get
            Return Me.minimum_quantityField
        End Get
        Set
            Me.minimum_quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maximum_quantity() As String
        Get
            Return Me.maximum_quantityField
        End Get
        Set
            Me.maximum_quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As String
        Get
            ' value is the property's name here, and the setter's implicit value parameter is what
            ' gets stored. Inside the Set block, the bare value refers to that parameter.
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property valuetype() As String
        Get
            Return Me.valuetypeField
        End Get
        Set
            Me.valuetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property fixed() As String
        Get
            Return Me.fixedField
        End Get
        Set
            Me.fixedField = value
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
     System.ComponentModel.DefaultValueAttribute(create_invpricelistentryIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_invpricelistentryIgnoreduplicates
        Get
            ' The serializer skips this attribute while it equals
            ' create_invpricelistentryIgnoreduplicates.[false].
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
Partial Public Class delete_invpricelistentry
    
    ''' <summary>
    ''' A price list entry is deleted by its record number alone, sent as an attribute, for example
    ''' &lt;delete_invpricelistentry recordno="42" /&gt;. recordno is a string, so any text is
    ''' accepted.
    ''' </summary>
    Private recordnoField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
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
Partial Public Class update_invpricelistentry
    
    ''' <summary>
    ''' update_invpricelistentry repeats the same itemid-or-productlineid choice as the create form,
    ''' but it uses a separate enum type, ItemChoiceType9, so each class must be given a member of
    ''' its own choice enum.
    ''' </summary>
    Private itemField As String
    
    ''' <summary>
    ''' The choice is kept out of the XML by XmlIgnore and set from the element name when reading.
    ''' When writing, it must be set to pick between &lt;itemid&gt; and &lt;productlineid&gt;.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType9
    
    Private datefromField As datefrom
    
    Private datetoField As dateto
    
    Private minimum_quantityField As String
    
    Private maximum_quantityField As String
    
    ''' <summary>
    ''' As in the create form, value stays text whose interpretation depends on valuetype.
    ''' </summary>
    Private valueField As String
    
    Private valuetypeField As String
    
    Private fixedField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' recordno identifies the entry being updated and is written as an attribute on the start tag,
    ''' while the changed values follow as child elements.
    ''' </summary>
    Private recordnoField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("itemid", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("productlineid", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            ' Item goes out under whichever element name ItemElementName selects, and it is
            ' omitted when Nothing.
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType9
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property datefrom() As datefrom
        Get
            Return Me.datefromField
        End Get
        Set
            Me.datefromField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateto() As dateto
        Get
            Return Me.datetoField
        End Get
        Set
            Me.datetoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property minimum_quantity() As String
        Get
            Return Me.minimum_quantityField
        End Get
        Set
            Me.minimum_quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maximum_quantity() As String
        Get
            Return Me.maximum_quantityField
        End Get
        Set
            Me.maximum_quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property valuetype() As String
        Get
            Return Me.valuetypeField
        End Get
        Set
            Me.valuetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property fixed() As String
        Get
            Return Me.fixedField
        End Get
        Set
            Me.fixedField = value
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
    Public Property recordno() As String
        Get
            ' Without recordno, the update element carries no identifying attribute at all.
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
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
Partial Public Class create_vsoepricelist
    
    ''' <summary>
    ''' In create_vsoepricelist, name, description, status and isdefault are child elements, and
    ''' ignoreduplicates is an attribute.
    ''' </summary>
    Private nameField As String
    
    Private descriptionField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' isdefault is a string rather than a Boolean, so the literal written, such as "true" or
    ''' "false", is whatever the caller supplies.
    ''' </summary>
    Private isdefaultField As String
    
    ''' <summary>
    ''' This field starts at [false] to match the DefaultValue on the property, keeping the
    ''' attribute out of the output until it is changed.
    ''' </summary>
    Private ignoreduplicatesField As create_vsoepricelistIgnoreduplicates = create_vsoepricelistIgnoreduplicates.[false]
    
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
    Public Property isdefault() As String
        Get
            Return Me.isdefaultField
        End Get
        Set
            Me.isdefaultField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_vsoepricelistIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_vsoepricelistIgnoreduplicates
        Get
            ' The ignoreduplicates attribute is written only when this holds a member other than
            ' create_vsoepricelistIgnoreduplicates.[false].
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
Partial Public Class update_vsoepricelist
    
    ''' <summary>
    ''' update_vsoepricelist sends description, status and isdefault as optional child elements, and
    ''' each is dropped when Nothing.
    ''' </summary>
    Private descriptionField As String
    
    Private statusField As String
    
    Private isdefaultField As String
    
    ''' <summary>
    ''' name is carried as an attribute on the update element and cannot be changed through this
    ''' class, since no other name property exists here.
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
    Public Property isdefault() As String
        Get
            Return Me.isdefaultField
        End Get
        Set
            Me.isdefaultField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property name() As String
        Get
            ' Because of the XmlAttribute marker, name goes on the start tag, for example
            ' <update_vsoepricelist name="Standard">.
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
Partial Public Class delete_vsoepricelist
    
    ''' <summary>
    ''' delete_vsoepricelist consists solely of the name attribute, for example
    ''' &lt;delete_vsoepricelist name="Standard" /&gt;.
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
Partial Public Class create_vsoeitempricelist
    
    ''' <summary>
    ''' pricelistid, itemid and currency are child elements in create_vsoeitempricelist, unlike the
    ''' update_item and delete_item classes, where itemid is an attribute.
    ''' </summary>
    Private pricelistidField As String
    
    Private itemidField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' valuebase and percentof are strings. Nothing in this class ties them to each other or to
    ''' percentbase.
    ''' </summary>
    Private valuebaseField As String
    
    ''' <summary>
    ''' percentbase is a string array written as a wrapper holding one &lt;category&gt; element per
    ''' entry. An array holding "A" and "B" gives
    ''' &lt;percentbase&gt;&lt;category&gt;A&lt;/category&gt;&lt;category&gt;B&lt;/category&gt;&lt;/percentbase&gt;.
    ''' A Nothing array omits the wrapper, and an empty array writes an empty one.
    ''' </summary>
    Private percentbaseField() As String
    
    Private percentofField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' priceentries is written as &lt;priceentries&gt; holding one &lt;priceentry&gt; per array
    ''' element, each built from that class's own members.
    ''' </summary>
    Private priceentriesField() As priceentry
    
    ''' <summary>
    ''' The initial [false] matches the DefaultValue on the property, so the attribute is absent
    ''' unless it is changed.
    ''' </summary>
    Private ignoreduplicatesField As create_vsoeitempricelistIgnoreduplicates = create_vsoeitempricelistIgnoreduplicates.[false]
    
    '''<remarks/>
    Public Property pricelistid() As String
        Get
            Return Me.pricelistidField
        End Get
        Set
            Me.pricelistidField = value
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
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property valuebase() As String
        Get
            Return Me.valuebaseField
        End Get
        Set
            Me.valuebaseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("category", IsNullable:=false)>
    Public Property percentbase() As String()
        Get
            ' The getter returns the stored array itself, so editing the returned array changes
            ' the categories that will be serialized.
            Return Me.percentbaseField
        End Get
        Set
            Me.percentbaseField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property percentof() As String
        Get
            Return Me.percentofField
        End Get
        Set
            Me.percentofField = value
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
    <System.Xml.Serialization.XmlArrayItemAttribute("priceentry", IsNullable:=false)>
    Public Property priceentries() As priceentry()
        Get
            ' The price entry array is likewise returned without copying, so the caller and this
            ' object share it.
            Return Me.priceentriesField
        End Get
        Set
            Me.priceentriesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_vsoeitempricelistIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_vsoeitempricelistIgnoreduplicates
        Get
            ' The serializer writes ignoreduplicates only when it differs from
            ' create_vsoeitempricelistIgnoreduplicates.[false].
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

End Namespace
