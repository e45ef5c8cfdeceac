' Describes the update_item XML element for XmlSerializer. One object carries the values for a
' single item, identified by the itemid attribute on the root element. Every other property
' becomes a child element, and a property left as Nothing writes no element, so the XML holds only
' what the caller assigns. Four properties are arrays that serialize as wrapper elements with one
' child per entry. There is no constructor and no validation: every field starts as Nothing and
' values pass into the XML unchecked.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class update_item
		
		''' <summary>
		''' Child elements normally follow the declaration order of these members, from name through
		''' customfields. Moving a property moves its element in the output, which matters to any
		''' reader that expects a fixed sequence.
		''' </summary>
		Private nameField As name
		
		Private statusField As status
		
		Private enable_binsField As enable_bins
		
		Private extended_descriptionField As extended_description
		
		''' <summary>
		''' Here productlineid is a plain element of its own type. It is not the itemid or
		''' productlineid choice used by the price list entry classes.
		''' </summary>
		Private productlineidField As productlineid
		
		Private substituteidField As substituteid
		
		Private ship_weightField As ship_weight
		
		Private taxableField As taxable
		
		Private standard_costField As standard_cost
		
		Private base_priceField As base_price
		
		Private standard_unitField As standard_unit
		
		Private purchase_unitField As purchase_unit
		
		Private purchase_unit_factorField As purchase_unit_factor
		
		Private sales_unitField As sales_unit
		
		''' <summary>
		''' Nothing relates purchase_unit to purchase_unit_factor or sales_unit to
		''' sales_unit_factor; each is written as set, even if only one of a pair is given.
		''' </summary>
		Private sales_unit_factorField As sales_unit_factor
		
		Private default_warehouseField As default_warehouse
		
		Private glgroupField As glgroup
		
		Private noteField As note
		
		''' <summary>
		''' The three precision elements are independent of each other and of the unit elements;
		''' none is derived here.
		''' </summary>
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
		''' vendlineitems, whslineitems and complineitems each serialize as a wrapper element
		''' holding one child per array entry. For example, a two-entry whslineitems array writes a
		''' whslineitems element with two whslineitem children. A Nothing array writes no wrapper.
		''' </summary>
		Private vendlineitemsField() As vendlineitem
		
		Private whslineitemsField() As whslineitem
		
		Private complineitemsField() As complineitem
		
		Private taxcodeField As taxcode
		
		Private vsoecategoryField As vsoecategory
		
		Private vsoedlvrstatusField As vsoedlvrstatus
		
		Private vsoerevdefstatusField As vsoerevdefstatus
		
		''' <summary>
		''' The five account members, from incomeaccount to defrevaccount, are separate elements
		''' with no cross-check, so any subset can be set.
		''' </summary>
		Private incomeaccountField As incomeaccount
		
		Private invaccountField As invaccount
		
		Private expenseaccountField As expenseaccount
		
		Private cogsaccountField As cogsaccount
		
		Private defrevaccountField As defrevaccount
		
		Private uomgrpField As uomgrp
		
		''' <summary>
		''' customfields uses the same wrapping, with one customfield child per entry.
		''' </summary>
		Private customfieldsField() As customfield
		
		''' <summary>
		''' itemid is the only String member and the only one serialized as an attribute. Inside
		''' this class the name itemid refers to this property, not to the itemid type used in the
		''' price list classes, so code added here that needs the type must qualify it as
		''' API30.itemid.
		''' </summary>
		Private itemidField As String
		
		Public Property name() As name
			Get
				Return Me.nameField
			End Get
			Set(ByVal value As name)
				Me.nameField = value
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
		
		Public Property enable_bins() As enable_bins
			Get
				Return Me.enable_binsField
			End Get
			Set(ByVal value As enable_bins)
				Me.enable_binsField = value
			End Set
		End Property
		
		Public Property extended_description() As extended_description
			Get
				Return Me.extended_descriptionField
			End Get
			Set(ByVal value As extended_description)
				Me.extended_descriptionField = value
			End Set
		End Property
		
		Public Property productlineid() As productlineid
			Get
				Return Me.productlineidField
			End Get
			Set(ByVal value As productlineid)
				Me.productlineidField = value
			End Set
		End Property
		
		Public Property substituteid() As substituteid
			Get
				Return Me.substituteidField
			End Get
			Set(ByVal value As substituteid)
				Me.substituteidField = value
			End Set
		End Property
		
		Public Property ship_weight() As ship_weight
			Get
				Return Me.ship_weightField
			End Get
			Set(ByVal value As ship_weight)
				Me.ship_weightField = value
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
		
		Public Property standard_cost() As standard_cost
			Get
				Return Me.standard_costField
			End Get
			Set(ByVal value As standard_cost)
				Me.standard_costField = value
			End Set
		End Property
		
		Public Property base_price() As base_price
			Get
				Return Me.base_priceField
			End Get
			Set(ByVal value As base_price)
				Me.base_priceField = value
			End Set
		End Property
		
		Public Property standard_unit() As standard_unit
			Get
				Return Me.standard_unitField
			End Get
			Set(ByVal value As standard_unit)
				Me.standard_unitField = value
			End Set
		End Property
		
		Public Property purchase_unit() As purchase_unit
			Get
				Return Me.purchase_unitField
			End Get
			Set(ByVal value As purchase_unit)
				Me.purchase_unitField = value
			End Set
		End Property
		
		Public Property purchase_unit_factor() As purchase_unit_factor
			Get
				Return Me.purchase_unit_factorField
			End Get
			Set(ByVal value As purchase_unit_factor)
				Me.purchase_unit_factorField = value
			End Set
		End Property
		
		Public Property sales_unit() As sales_unit
			Get
				Return Me.sales_unitField
			End Get
			Set(ByVal value As sales_unit)
				Me.sales_unitField = value
			End Set
		End Property
		
		Public Property sales_unit_factor() As sales_unit_factor
			Get
				Return Me.sales_unit_factorField
			End Get
			Set(ByVal value As sales_unit_factor)
				Me.sales_unit_factorField = value
			End Set
		End Property
		
		Public Property default_warehouse() As default_warehouse
			Get
				Return Me.default_warehouseField
			End Get
			Set(ByVal value As default_warehouse)
				Me.default_warehouseField = value
			End Set
		End Property
		
		Public Property glgroup() As glgroup
			Get
				Return Me.glgroupField
			End Get
			Set(ByVal value As glgroup)
				Me.glgroupField = value
			End Set
		End Property
		
		Public Property note() As note
			Get
				Return Me.noteField
			End Get
			Set(ByVal value As note)
				Me.noteField = value
			End Set
		End Property
		
		Public Property inventory_precision() As inventory_precision
			Get
				Return Me.inventory_precisionField
			End Get
			Set(ByVal value As inventory_precision)
				Me.inventory_precisionField = value
			End Set
		End Property
		
		Public Property purchasing_precision() As purchasing_precision
			Get
				Return Me.purchasing_precisionField
			End Get
			Set(ByVal value As purchasing_precision)
				Me.purchasing_precisionField = value
			End Set
		End Property
		
		Public Property sales_precision() As sales_precision
			Get
				Return Me.sales_precisionField
			End Get
			Set(ByVal value As sales_precision)
				Me.sales_precisionField = value
			End Set
		End Property
		
		Public Property upc() As upc
			Get
				Return Me.upcField
			End Get
			Set(ByVal value As upc)
				Me.upcField = value
			End Set
		End Property
		
		Public Property hasstartenddates() As hasstartenddates
			Get
				Return Me.hasstartenddatesField
			End Get
			Set(ByVal value As hasstartenddates)
				Me.hasstartenddatesField = value
			End Set
		End Property
		
		Public Property term_period() As term_period
			Get
				Return Me.term_periodField
			End Get
			Set(ByVal value As term_period)
				Me.term_periodField = value
			End Set
		End Property
		
		Public Property defaultnoofperiods() As defaultnoofperiods
			Get
				Return Me.defaultnoofperiodsField
			End Get
			Set(ByVal value As defaultnoofperiods)
				Me.defaultnoofperiodsField = value
			End Set
		End Property
		
		Public Property computepriceforshortterm() As computepriceforshortterm
			Get
				Return Me.computepriceforshorttermField
			End Get
			Set(ByVal value As computepriceforshortterm)
				Me.computepriceforshorttermField = value
			End Set
		End Property
		
		Public Property itaxgroup() As itaxgroup
			Get
				Return Me.itaxgroupField
			End Get
			Set(ByVal value As itaxgroup)
				Me.itaxgroupField = value
			End Set
		End Property
		
		Public Property revenue_posting() As revenue_posting
			Get
				Return Me.revenue_postingField
			End Get
			Set(ByVal value As revenue_posting)
				Me.revenue_postingField = value
			End Set
		End Property
		
		''' <summary>
		''' The getter hands back the stored array itself, so editing its entries after assignment
		''' changes what is later serialized. Assigning a new array replaces the list outright.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("vendlineitem", IsNullable:=false)>  _
		Public Property vendlineitems() As vendlineitem()
			Get
				Return Me.vendlineitemsField
			End Get
			Set(ByVal value As vendlineitem())
				Me.vendlineitemsField = value
			End Set
		End Property
		
		''' <summary>
		''' When reading, the serializer fills this array from the whslineitem children of a
		''' whslineitems element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("whslineitem", IsNullable:=false)>  _
		Public Property whslineitems() As whslineitem()
			Get
				Return Me.whslineitemsField
			End Get
			Set(ByVal value As whslineitem())
				Me.whslineitemsField = value
			End Set
		End Property
		
		''' <summary>
		''' complineitem entries follow the same wrapper-and-child layout as the other two line item
		''' arrays.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("complineitem", IsNullable:=false)>  _
		Public Property complineitems() As complineitem()
			Get
				Return Me.complineitemsField
			End Get
			Set(ByVal value As complineitem())
				Me.complineitemsField = value
			End Set
		End Property
		
		Public Property taxcode() As taxcode
			Get
				Return Me.taxcodeField
			End Get
			Set(ByVal value As taxcode)
				Me.taxcodeField = value
			End Set
		End Property
		
		Public Property vsoecategory() As vsoecategory
			Get
				Return Me.vsoecategoryField
			End Get
			Set(ByVal value As vsoecategory)
				Me.vsoecategoryField = value
			End Set
		End Property
		
		Public Property vsoedlvrstatus() As vsoedlvrstatus
			Get
				Return Me.vsoedlvrstatusField
			End Get
			Set(ByVal value As vsoedlvrstatus)
				Me.vsoedlvrstatusField = value
			End Set
		End Property
		
		Public Property vsoerevdefstatus() As vsoerevdefstatus
			Get
				Return Me.vsoerevdefstatusField
			End Get
			Set(ByVal value As vsoerevdefstatus)
				Me.vsoerevdefstatusField = value
			End Set
		End Property
		
		Public Property incomeaccount() As incomeaccount
			Get
				Return Me.incomeaccountField
			End Get
			Set(ByVal value As incomeaccount)
				Me.incomeaccountField = value
			End Set
		End Property
		
		Public Property invaccount() As invaccount
			Get
				Return Me.invaccountField
			End Get
			Set(ByVal value As invaccount)
				Me.invaccountField = value
			End Set
		End Property
		
		Public Property expenseaccount() As expenseaccount
			Get
				Return Me.expenseaccountField
			End Get
			Set(ByVal value As expenseaccount)
				Me.expenseaccountField = value
			End Set
		End Property
		
		Public Property cogsaccount() As cogsaccount
			Get
				Return Me.cogsaccountField
			End Get
			Set(ByVal value As cogsaccount)
				Me.cogsaccountField = value
			End Set
		End Property
		
		Public Property defrevaccount() As defrevaccount
			Get
				Return Me.defrevaccountField
			End Get
			Set(ByVal value As defrevaccount)
				Me.defrevaccountField = value
			End Set
		End Property
		
		Public Property uomgrp() As uomgrp
			Get
				Return Me.uomgrpField
			End Get
			Set(ByVal value As uomgrp)
				Me.uomgrpField = value
			End Set
		End Property
		
		''' <summary>
		''' Same array handling as the line item arrays: a Nothing array adds no customfields
		''' element to the output.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set(ByVal value As customfield())
				Me.customfieldsField = value
			End Set
		End Property
		
		''' <summary>
		''' Written on the root element itself, not as a child. If it is left as Nothing, the
		''' element goes out with no itemid attribute, and nothing here stops that.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property itemid() As String
			Get
				Return Me.itemidField
			End Get
			Set(ByVal value As String)
				Me.itemidField = value
			End Set
		End Property
	End Class
	
End Namespace
