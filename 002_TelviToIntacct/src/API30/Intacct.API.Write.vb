' Describes the XML bodies for update requests on three kinds of transaction and for an item
' create request, as plain classes whose XML layout XmlSerializer reads from their attributes.
' Each class becomes a root element named after itself in no namespace. Scalar values are
' references to separate wrapper types, written as child elements in declaration order and left
' out when Nothing, while identifiers and flags are written as XML attributes. Line collections
' are wrapped in one parent element with one child per entry, and Object arrays let a single list
' mix the element types that its attributes allow. Flag fields start at the member matching their
' DefaultValue, so those attributes stay out of the XML until a caller changes them.
Imports System.Xml.Serialization
Imports TelviTo.Intacct.API30

Namespace API30

    ''' <summary>
    ''' AnonymousType True gives this class no named schema type of its own, and the empty Namespace
    ''' keeps the root element, update_ictransaction, outside any XML namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class update_ictransaction

        ''' <summary>
        ''' Each element-valued field below is a reference to a wrapper class. Leaving one at
        ''' Nothing drops that element from the output, so a caller fills in only the parts it wants
        ''' sent.
        ''' </summary>
        Private datecreatedField As datecreated

        Private referencenoField As referenceno

        Private messageField As message

        Private externalidField As externalid

        ''' <summary>
        ''' Serialized as a customfields element with one customfield child per entry. A Nothing
        ''' array omits the wrapper, while an empty array still writes an empty customfields
        ''' element.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Typed Object so that one list can hold both ictransitem and updateictransitem entries.
        ''' The serializer names each child by the runtime type of its entry, and an entry of any
        ''' other type makes serialization throw.
        ''' </summary>
        Private updateictransitemsField() As Object

        Private updatesubtotalsField() As updatesubtotal

        ''' <summary>
        ''' Unlike the wrapped values above, this plain String is written as an attribute of the
        ''' root element, not as a child element.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Paired with the DefaultValue on set_nulls: because the field starts at the member named
        ''' false, the set_nulls attribute is omitted until a caller assigns a different member.
        ''' </summary>
        Private set_nullsField As update_ictransactionSet_nulls = update_ictransactionSet_nulls.false

        ''' <summary>
        ''' Also used when reading: a document without an externalkey attribute leaves this initial
        ''' member in place, because the serializer does not assign DefaultValue itself.
        ''' </summary>
        Private externalkeyField As update_ictransactionExternalkey = update_ictransactionExternalkey.false

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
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

        ''' <summary>
        ''' IsNullable False on the item means that Nothing entries inside the array are skipped
        ''' instead of being written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Both attributes are needed, since each one registers one allowed entry type and its
        ''' element name. New and changed lines can then share a single updateictransitems wrapper,
        ''' and on reading, the element name decides which of the two types is created.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ictransitem", GetType(ictransitem), IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("updateictransitem", GetType(updateictransitem), IsNullable:=false)>  _
        Public Property updateictransitems() As Object()
            Get
                Return Me.updateictransitemsField
            End Get
            Set
                Me.updateictransitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after the line wrapper because XmlSerializer emits members in declaration order.
        ''' Moving this property would change the element order in every request built from this
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=false)>
        Public Property updatesubtotals() As updatesubtotal()
            Get
                Return Me.updatesubtotalsField
            End Get
            Set
                Me.updatesubtotalsField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer does not check that a key is present; a Nothing key simply produces a
        ''' root element without a key attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue affects output only: the attribute is skipped while the value equals
        ''' update_ictransactionSet_nulls.false. It is written as soon as any other member is
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValue(update_ictransactionSet_nulls.false)>
        Public Property set_nulls() As update_ictransactionSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' Same omission rule as set_nulls; the attribute appears only when the value differs from
        ''' update_ictransactionExternalkey.false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValue(update_ictransactionExternalkey.false)>
        Public Property externalkey() As update_ictransactionExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Has the same key, set_nulls and externalkey attributes as update_ictransaction, plus a
    ''' disablevalidation flag. It adds header elements such as terms, dates, ship-to and bill-to,
    ''' currency, and a price list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class update_sotransaction

        Private datecreatedField As datecreated

        Private referencenoField As referenceno

        Private termnameField As termname

        Private datedueField As datedue

        Private origdocdateField As origdocdate

        Private messageField As message

        Private shippingmethodField As shippingmethod

        Private shiptoField As shipto

        Private billtoField As billto

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' Backing store for Items, which can hold any mix of exchrate, exchratedate and
        ''' exchratetype objects in one array.
        ''' </summary>
        Private itemsField() As Object

        Private vsoepricelistField As vsoepricelist

        Private customfieldsField() As customfield

        ''' <summary>
        ''' Holds sotransitem and updatesotransitem objects together. Any other type, including a
        ''' plain String, cannot be serialized here.
        ''' </summary>
        Private updatesotransitemsField() As Object

        Private updatesubtotalsField() As updatesubtotal

        Private keyField As String

        Private set_nullsField As update_sotransactionSet_nulls = update_sotransactionSet_nulls.false

        Private externalkeyField As update_sotransactionExternalkey = update_sotransactionExternalkey.false

        ''' <summary>
        ''' Starts at the member named false so that disablevalidation is left out of new requests;
        ''' the attribute appears only after a caller opts in by assigning another member.
        ''' </summary>
        Private disablevalidationField As update_sotransactionDisablevalidation = update_sotransactionDisablevalidation.false

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set
                Me.datedueField = value
            End Set
        End Property

        Public Property origdocdate() As origdocdate
            Get
                Return Me.origdocdateField
            End Get
            Set
                Me.origdocdateField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property

        Public Property shippingmethod() As shippingmethod
            Get
                Return Me.shippingmethodField
            End Get
            Set
                Me.shippingmethodField = value
            End Set
        End Property

        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set
                Me.shiptoField = value
            End Set
        End Property

        Public Property billto() As billto
            Get
                Return Me.billtoField
            End Get
            Set
                Me.billtoField = value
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

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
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

        ''' <summary>
        ''' The property name Items never appears in the XML. Each entry is written directly under
        ''' the root, with no wrapper, named exchrate, exchratedate or exchratetype after its
        ''' runtime type. On reading, all elements with those names are gathered back into this one
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Because it is declared after Items, its element is written after whatever exchrate,
        ''' exchratedate or exchratetype elements the array produces.
        ''' </summary>
        Public Property vsoepricelist() As vsoepricelist
            Get
                Return Me.vsoepricelistField
            End Get
            Set
                Me.vsoepricelistField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' The two item attributes give two element names inside one updatesotransitems wrapper, so
        ''' the order of entries in the array is the order of the children in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sotransitem", GetType(sotransitem), IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("updatesotransitem", GetType(updatesotransitem), IsNullable:=false)>  _
        Public Property updatesotransitems() As Object()
            Get
                Return Me.updatesotransitemsField
            End Get
            Set
                Me.updatesotransitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing array writes no updatesubtotals element, and an empty array writes an empty
        ''' one. Callers that want no subtotal change should leave it Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=false)>  _
        Public Property updatesubtotals() As updatesubtotal()
            Get
                Return Me.updatesubtotalsField
            End Get
            Set
                Me.updatesubtotalsField = value
            End Set
        End Property

        ''' <summary>
        ''' Identifies the record as an attribute of the root element; whether it is treated as an
        ''' external key depends on the externalkey flag below.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute is written only when the value differs from
        ''' update_sotransactionSet_nulls.false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValue(update_sotransactionSet_nulls.false)>  _
        Public Property set_nulls() As update_sotransactionSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' Set together with key when the key value is meant to be read as an external key; left at
        ''' its default, the attribute is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValue(update_sotransactionExternalkey.false)>  _
        Public Property externalkey() As update_sotransactionExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property

        ''' <summary>
        ''' The DefaultValue here and the field initializer must name the same member. If they
        ''' differ, a new instance writes the attribute even though no caller set it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValue(update_sotransactionDisablevalidation.false)>  _
        Public Property disablevalidation() As update_sotransactionDisablevalidation
            Get
                Return Me.disablevalidationField
            End Get
            Set
                Me.disablevalidationField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Shares the attribute set and the Items, customfields and updatesubtotals layout of
    ''' update_sotransaction. It has vendordocno, returnto and payto in place of origdocdate,
    ''' shipto, billto and vsoepricelist, and no disablevalidation flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class update_potransaction

        Private datecreatedField As datecreated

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
        ''' Holds exchrate, exchratedate and exchratetype entries, which are written unwrapped in
        ''' array order directly after the currency element.
        ''' </summary>
        Private itemsField() As Object

        Private customfieldsField() As customfield

        ''' <summary>
        ''' Entries must be potransitem or updatepotransitem objects. They are written inside one
        ''' updatepotransitems wrapper, each named after its type.
        ''' </summary>
        Private updatepotransitemsField() As Object

        Private updatesubtotalsField() As updatesubtotal

        Private keyField As String

        ''' <summary>
        ''' Starting at the member named false keeps set_nulls out of the output, matching the
        ''' DefaultValue on the property.
        ''' </summary>
        Private set_nullsField As update_potransactionSet_nulls = update_potransactionSet_nulls.false

        ''' <summary>
        ''' Starting at the member named false keeps externalkey out of the output until a caller
        ''' asks for it.
        ''' </summary>
        Private externalkeyField As update_potransactionExternalkey = update_potransactionExternalkey.false

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
            End Set
        End Property

        Public Property vendordocno() As vendordocno
            Get
                Return Me.vendordocnoField
            End Get
            Set
                Me.vendordocnoField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set
                Me.datedueField = value
            End Set
        End Property

        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property

        Public Property shippingmethod() As shippingmethod
            Get
                Return Me.shippingmethodField
            End Get
            Set
                Me.shippingmethodField = value
            End Set
        End Property

        Public Property returnto() As returnto
            Get
                Return Me.returntoField
            End Get
            Set
                Me.returntoField = value
            End Set
        End Property

        Public Property payto() As payto
            Get
                Return Me.paytoField
            End Get
            Set
                Me.paytoField = value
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

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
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

        ''' <summary>
        ''' Each element name is tied to exactly one type, so when reading XML the serializer knows
        ''' which class to create for each element it meets.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Without a matching XmlArrayItemAttribute, an entry's type is unknown to the serializer
        ''' and writing the request throws. A new line type therefore needs its own attribute here.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("potransitem", GetType(potransitem), IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("updatepotransitem", GetType(updatepotransitem), IsNullable:=false)>  _
        Public Property updatepotransitems() As Object()
            Get
                Return Me.updatepotransitemsField
            End Get
            Set
                Me.updatepotransitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Null entries are skipped because IsNullable is False, so a partly filled array writes
        ''' only its non-Nothing subtotals.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=false)>  _
        Public Property updatesubtotals() As updatesubtotal()
            Get
                Return Me.updatesubtotalsField
            End Get
            Set
                Me.updatesubtotalsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as the key attribute on update_potransaction; a Nothing value writes no
        ''' attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute is omitted while the value equals update_potransactionSet_nulls.false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValue(update_potransactionSet_nulls.false)>  _
        Public Property set_nulls() As update_potransactionSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute is omitted while the value equals update_potransactionExternalkey.false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValue(update_potransactionExternalkey.false)>  _
        Public Property externalkey() As update_potransactionExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Unlike the update classes, this class has no key attribute: the item's identifier is the
    ''' itemid child element, and its only attribute is the ignoreduplicates flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class create_item

        ''' <summary>
        ''' A wrapper type rather than the String used by delete_item, so here the identifier is
        ''' written as a child element, not as an attribute.
        ''' </summary>
        Private itemidField As itemid

        Private nameField As name

        Private statusField As status

        Private itemtypeField As itemtype

        Private enable_binsField As enable_bins

        Private extended_descriptionField As extended_description

        Private productlineidField As productlineid

        Private substituteidField As substituteid

        ''' <summary>
        ''' Like the other scalar members, a Nothing value omits this element, leaving the field out
        ''' of the request.
        ''' </summary>
        Private ship_weightField As ship_weight

        Private datelastsoldField As datelastsold

        Private datelastrecvdField As datelastrecvd

        Private taxableField As taxable

        Private cost_methodField As cost_method

        Private standard_costField As standard_cost

        Private average_costField As average_cost

        Private base_priceField As base_price

        Private standard_unitField As standard_unit

        Private purchase_unitField As purchase_unit

        Private purchase_unit_factorField As purchase_unit_factor

        Private sales_unitField As sales_unit

        Private sales_unit_factorField As sales_unit_factor

        Private default_warehouseField As default_warehouse

        Private glgroupField As glgroup

        Private noteField As note

        Private inventory_precisionField As inventory_precision

        Private purchasing_precisionField As purchasing_precision

        Private sales_precisionField As sales_precision

        Private upcField As upc

        Private hasstartenddatesField As hasstartenddates

        Private term_periodField As term_period

        Private defaultnoofperiodsField As defaultnoofperiods

        Private computepriceforshorttermField As computepriceforshortterm

        Private itaxgroupField As itaxgroup

        Private revenue_postingField As revenue_posting

        ''' <summary>
        ''' Serialized as a vendlineitems wrapper with one vendlineitem child per entry; Nothing
        ''' omits the wrapper.
        ''' </summary>
        Private vendlineitemsField() As vendlineitem

        ''' <summary>
        ''' Serialized as a whslineitems wrapper with one whslineitem child per entry; an empty
        ''' array still writes the wrapper with no children.
        ''' </summary>
        Private whslineitemsField() As whslineitem

        ''' <summary>
        ''' Serialized as a complineitems wrapper with one complineitem child per entry; Nothing
        ''' entries are skipped.
        ''' </summary>
        Private complineitemsField() As complineitem

        Private taxcodeField As taxcode

        Private vsoecategoryField As vsoecategory

        Private vsoedlvrstatusField As vsoedlvrstatus

        Private vsoerevdefstatusField As vsoerevdefstatus

        Private incomeaccountField As incomeaccount

        Private invaccountField As invaccount

        Private expenseaccountField As expenseaccount

        Private cogsaccountField As cogsaccount

        Private defrevaccountField As defrevaccount

        Private uomgrpField As uomgrp

        ''' <summary>
        ''' Written near the end of the item element, after uomgrp, because element order follows
        ''' declaration order.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Starts at the member named false, matching the DefaultValue on ignoreduplicates, so the
        ''' attribute is absent from a new request.
        ''' </summary>
        Private ignoreduplicatesField As create_itemIgnoreduplicates = create_itemIgnoreduplicates.false

        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        Public Property name() As name
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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

        Public Property itemtype() As itemtype
            Get
                Return Me.itemtypeField
            End Get
            Set
                Me.itemtypeField = value
            End Set
        End Property

        Public Property enable_bins() As enable_bins
            Get
                Return Me.enable_binsField
            End Get
            Set
                Me.enable_binsField = value
            End Set
        End Property

        Public Property extended_description() As extended_description
            Get
                Return Me.extended_descriptionField
            End Get
            Set
                Me.extended_descriptionField = value
            End Set
        End Property

        Public Property productlineid() As productlineid
            Get
                Return Me.productlineidField
            End Get
            Set
                Me.productlineidField = value
            End Set
        End Property

        Public Property substituteid() As substituteid
            Get
                Return Me.substituteidField
            End Get
            Set
                Me.substituteidField = value
            End Set
        End Property

        Public Property ship_weight() As ship_weight
            Get
                Return Me.ship_weightField
            End Get
            Set
                Me.ship_weightField = value
            End Set
        End Property

        Public Property datelastsold() As datelastsold
            Get
                Return Me.datelastsoldField
            End Get
            Set
                Me.datelastsoldField = value
            End Set
        End Property

        Public Property datelastrecvd() As datelastrecvd
            Get
                Return Me.datelastrecvdField
            End Get
            Set
                Me.datelastrecvdField = value
            End Set
        End Property

        Public Property taxable() As taxable
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property

        Public Property cost_method() As cost_method
            Get
                Return Me.cost_methodField
            End Get
            Set
                Me.cost_methodField = value
            End Set
        End Property

        Public Property standard_cost() As standard_cost
            Get
                Return Me.standard_costField
            End Get
            Set
                Me.standard_costField = value
            End Set
        End Property

        Public Property average_cost() As average_cost
            Get
                Return Me.average_costField
            End Get
            Set
                Me.average_costField = value
            End Set
        End Property

        Public Property base_price() As base_price
            Get
                Return Me.base_priceField
            End Get
            Set
                Me.base_priceField = value
            End Set
        End Property

        Public Property standard_unit() As standard_unit
            Get
                Return Me.standard_unitField
            End Get
            Set
                Me.standard_unitField = value
            End Set
        End Property

        Public Property purchase_unit() As purchase_unit
            Get
                Return Me.purchase_unitField
            End Get
            Set
                Me.purchase_unitField = value
            End Set
        End Property

        Public Property purchase_unit_factor() As purchase_unit_factor
            Get
                Return Me.purchase_unit_factorField
            End Get
            Set
                Me.purchase_unit_factorField = value
            End Set
        End Property

        Public Property sales_unit() As sales_unit
            Get
                Return Me.sales_unitField
            End Get
            Set
                Me.sales_unitField = value
            End Set
        End Property

        Public Property sales_unit_factor() As sales_unit_factor
            Get
                Return Me.sales_unit_factorField
            End Get
            Set
                Me.sales_unit_factorField = value
            End Set
        End Property

        Public Property default_warehouse() As default_warehouse
            Get
                Return Me.default_warehouseField
            End Get
            Set
                Me.default_warehouseField = value
            End Set
        End Property

        Public Property glgroup() As glgroup
            Get
                Return Me.glgroupField
            End Get
            Set
                Me.glgroupField = value
            End Set
        End Property

        Public Property note() As note
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property

        Public Property inventory_precision() As inventory_precision
            Get
                Return Me.inventory_precisionField
            End Get
            Set
                Me.inventory_precisionField = value
            End Set
        End Property

        Public Property purchasing_precision() As purchasing_precision
            Get
                Return Me.purchasing_precisionField
            End Get
            Set
                Me.purchasing_precisionField = value
            End Set
        End Property

        Public Property sales_precision() As sales_precision
            Get
                Return Me.sales_precisionField
            End Get
            Set
                Me.sales_precisionField = value
            End Set
        End Property

        Public Property upc() As upc
            Get
                Return Me.upcField
            End Get
            Set
                Me.upcField = value
            End Set
        End Property

        Public Property hasstartenddates() As hasstartenddates
            Get
                Return Me.hasstartenddatesField
            End Get
            Set
                Me.hasstartenddatesField = value
            End Set
        End Property

        Public Property term_period() As term_period
            Get
                Return Me.term_periodField
            End Get
            Set
                Me.term_periodField = value
            End Set
        End Property

        Public Property defaultnoofperiods() As defaultnoofperiods
            Get
                Return Me.defaultnoofperiodsField
            End Get
            Set
                Me.defaultnoofperiodsField = value
            End Set
        End Property

        Public Property computepriceforshortterm() As computepriceforshortterm
            Get
                Return Me.computepriceforshorttermField
            End Get
            Set
                Me.computepriceforshorttermField = value
            End Set
        End Property

        Public Property itaxgroup() As itaxgroup
            Get
                Return Me.itaxgroupField
            End Get
            Set
                Me.itaxgroupField = value
            End Set
        End Property

        Public Property revenue_posting() As revenue_posting
            Get
                Return Me.revenue_postingField
            End Get
            Set
                Me.revenue_postingField = value
            End Set
        End Property

        ''' <summary>
        ''' Naming the item element explicitly keeps each child called vendlineitem; the wrapper
        ''' takes its name, vendlineitems, from the property.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("vendlineitem", IsNullable:=false)>
        Public Property vendlineitems() As vendlineitem()
            Get
                Return Me.vendlineitemsField
            End Get
            Set
                Me.vendlineitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable False means a Nothing entry in the array produces no whslineitem element
        ''' rather than a nil one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("whslineitem", IsNullable:=false)>
        Public Property whslineitems() As whslineitem()
            Get
                Return Me.whslineitemsField
            End Get
            Set
                Me.whslineitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Only complineitem objects are allowed here, since the array is strongly typed; no other
        ''' element name can appear inside complineitems.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("complineitem", IsNullable:=false)>
        Public Property complineitems() As complineitem()
            Get
                Return Me.complineitemsField
            End Get
            Set
                Me.complineitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared after the three line-item arrays, so its element follows their wrappers in the
        ''' output.
        ''' </summary>
        Public Property taxcode() As taxcode
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property

        Public Property vsoecategory() As vsoecategory
            Get
                Return Me.vsoecategoryField
            End Get
            Set
                Me.vsoecategoryField = value
            End Set
        End Property

        Public Property vsoedlvrstatus() As vsoedlvrstatus
            Get
                Return Me.vsoedlvrstatusField
            End Get
            Set
                Me.vsoedlvrstatusField = value
            End Set
        End Property

        Public Property vsoerevdefstatus() As vsoerevdefstatus
            Get
                Return Me.vsoerevdefstatusField
            End Get
            Set
                Me.vsoerevdefstatusField = value
            End Set
        End Property

        Public Property incomeaccount() As incomeaccount
            Get
                Return Me.incomeaccountField
            End Get
            Set
                Me.incomeaccountField = value
            End Set
        End Property

        Public Property invaccount() As invaccount
            Get
                Return Me.invaccountField
            End Get
            Set
                Me.invaccountField = value
            End Set
        End Property

        Public Property expenseaccount() As expenseaccount
            Get
                Return Me.expenseaccountField
            End Get
            Set
                Me.expenseaccountField = value
            End Set
        End Property

        Public Property cogsaccount() As cogsaccount
            Get
                Return Me.cogsaccountField
            End Get
            Set
                Me.cogsaccountField = value
            End Set
        End Property

        Public Property defrevaccount() As defrevaccount
            Get
                Return Me.defrevaccountField
            End Get
            Set
                Me.defrevaccountField = value
            End Set
        End Property

        Public Property uomgrp() As uomgrp
            Get
                Return Me.uomgrpField
            End Get
            Set
                Me.uomgrpField = value
            End Set
        End Property

        ''' <summary>
        ''' Same customfields layout as in the update classes, with one customfield child per
        ''' non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute is written only when a caller assigns a member other than
        ''' create_itemIgnoreduplicates.false; reading XML without it keeps the field's initial
        ''' member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValue(create_itemIgnoreduplicates.false)>
        Public Property ignoreduplicates() As create_itemIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property

    End Class

End Namespace
