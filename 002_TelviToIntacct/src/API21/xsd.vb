Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21

    ''' <summary>
    ''' Root record for a recurring bill. AnonymousType True tells XmlSerializer the type has no
    ''' named schema type of its own, and IsNullable False on the root means a missing root is not
    ''' written as an xsi:nil element. Serializable only affects runtime serialization of the
    ''' private fields; XmlSerializer ignores it and works through the public properties.
    ''' DebuggerStepThrough makes the debugger step over every accessor below. XmlSerializer needs
    ''' the implicit public parameterless constructor, so adding a constructor with parameters
    ''' requires keeping a parameterless one as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class recurbill

        ''' <summary>
        ''' Each backing field starts as Nothing and stays that way until it is set. XmlSerializer
        ''' skips a String property whose value is Nothing, so an unset field produces no element at
        ''' all. Setting String.Empty writes an empty element instead, such as &lt;recordno /&gt;,
        ''' which a receiver may treat differently from a missing one.
        ''' </summary>
        Private recordnoField As String

        ''' <summary>
        ''' prbatchkey and prbatch are stored independently; setting one never updates the other, so
        ''' keeping the two in agreement is up to the caller.
        ''' </summary>
        Private prbatchkeyField As String

        Private prbatchField As String

        Private recordtypeField As String

        Private descriptionField As String

        ''' <summary>
        ''' state and the later status are two separate elements with separate fields, and nothing
        ''' here maps one onto the other or limits either to a set of values.
        ''' </summary>
        Private stateField As String

        ''' <summary>
        ''' Unlike the text fields, the creation and modification stamps are typed as datecreated
        ''' and datemodified. Each one therefore serializes as a nested element with that type's own
        ''' children, and a stamp left as Nothing is omitted from the output.
        ''' </summary>
        Private datecreatedField As datecreated

        Private datemodifiedField As datemodified

        Private termkeyField As String

        Private termnameField As String

        Private recordidField As String

        ''' <summary>
        ''' Kept as text, so the amount goes out exactly as given. "1250.50" is written as 1250.50,
        ''' and a culture-formatted "1.250,50" would also pass through unchanged. No parsing,
        ''' rounding or currency handling takes place in this class.
        ''' </summary>
        Private totalenteredField As String

        Private userkeyField As String

        Private docnumberField As String

        Private prmodulekeyField As String

        Private statusField As String

        Private schopkeyField As String

        Private entityField As String

        Private contractidField As String

        Private contractdescField As String

        ''' <summary>
        ''' vendorid and vendorname are independent strings; nothing checks that the name belongs to
        ''' the id.
        ''' </summary>
        Private vendoridField As String

        Private vendornameField As String

        Private usernameField As String

        Private paytocontactnameField As String

        ''' <summary>
        ''' paytocontactname and returntocontactname are plain text elements, not nested contact
        ''' structures, so only a name string is carried.
        ''' </summary>
        Private returntocontactnameField As String

        Private locationkeyField As String

        ''' <summary>
        ''' Line items of the bill. The XmlArrayItem attribute on the property puts the array inside
        ''' a &lt;recurbillitems&gt; wrapper with one &lt;recurlineitem&gt; child per entry, so two
        ''' lines serialize as a wrapper holding two recurlineitem elements. A Nothing array omits
        ''' the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        Private recurbillitemsField() As recurlineitem

        Private supdocidField As String

        Private externalurlField As String

        ''' <summary>
        ''' Start and end are typed element classes, so the recurrence window serializes as nested
        ''' XML. Nothing here checks that the end follows the start, or that either one is present.
        ''' </summary>
        Private startdateField As startdate

        Private enddateField As enddate

        ''' <summary>
        ''' repeatcount, repeatby and interval are plain text. A count such as "12" is never parsed,
        ''' so a non-numeric value is accepted and written as is.
        ''' </summary>
        Private repeatcountField As String

        Private repeatbyField As String

        Private intervalField As String

        ''' <summary>
        ''' Last member, so its element comes last. XmlSerializer writes elements in the order the
        ''' properties are declared, so moving a property changes the element sequence in the
        ''' output.
        ''' </summary>
        Private vendordataField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                ' The accessors read and write the field directly. A round trip through
                ' XmlSerializer therefore returns exactly the text that was read, and the
                ' lower-case property name is the element name, which incoming tags must match
                ' letter for letter, including case.
                Return Me.recordnoField
            End Get
            Set
                ' Any value is accepted, including Nothing, which drops the element from the next
                ' serialized output.
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prbatchkey() As String
            Get
                Return Me.prbatchkeyField
            End Get
            Set
                Me.prbatchkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prbatch() As String
            Get
                Return Me.prbatchField
            End Get
            Set
                Me.prbatchField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property recordtype() As String
            Get
                Return Me.recordtypeField
            End Get
            Set
                Me.recordtypeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property datemodified() As datemodified
            Get
                Return Me.datemodifiedField
            End Get
            Set
                Me.datemodifiedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property termkey() As String
            Get
                Return Me.termkeyField
            End Get
            Set
                Me.termkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property recordid() As String
            Get
                Return Me.recordidField
            End Get
            Set
                Me.recordidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property totalentered() As String
            Get
                Return Me.totalenteredField
            End Get
            Set
                Me.totalenteredField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property userkey() As String
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property docnumber() As String
            Get
                Return Me.docnumberField
            End Get
            Set
                Me.docnumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prmodulekey() As String
            Get
                Return Me.prmodulekeyField
            End Get
            Set
                Me.prmodulekeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property schopkey() As String
            Get
                Return Me.schopkeyField
            End Get
            Set
                Me.schopkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property entity() As String
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property contractid() As String
            Get
                Return Me.contractidField
            End Get
            Set
                Me.contractidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property contractdesc() As String
            Get
                Return Me.contractdescField
            End Get
            Set
                Me.contractdescField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorname() As String
            Get
                Return Me.vendornameField
            End Get
            Set
                Me.vendornameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paytocontactname() As String
            Get
                Return Me.paytocontactnameField
            End Get
            Set
                Me.paytocontactnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property returntocontactname() As String
            Get
                Return Me.returntocontactnameField
            End Get
            Set
                Me.returntocontactnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property locationkey() As String
            Get
                Return Me.locationkeyField
            End Get
            Set
                Me.locationkeyField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=False)>
        Public Property recurbillitems() As recurlineitem()
            Get
                ' Returns the stored array itself rather than a copy, so changing an entry through
                ' the result changes this bill's line items.
                Return Me.recurbillitemsField
            End Get
            Set
                ' Stores the caller's array reference, so later changes the caller makes to that
                ' same array show up here as well.
                Me.recurbillitemsField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property externalurl() As String
            Get
                Return Me.externalurlField
            End Get
            Set
                Me.externalurlField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property repeatcount() As String
            Get
                Return Me.repeatcountField
            End Get
            Set
                Me.repeatcountField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property repeatby() As String
            Get
                Return Me.repeatbyField
            End Get
            Set
                Me.repeatbyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property interval() As String
            Get
                Return Me.intervalField
            End Get
            Set
                Me.intervalField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendordata() As String
            Get
                Return Me.vendordataField
            End Get
            Set
                Me.vendordataField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class recurinvoice

        ''' <summary>
        ''' Customer-side counterpart of recurbill. The members match one for one in type and
        ''' position, with vendorid, vendorname, paytocontactname, returntocontactname,
        ''' recurbillitems and vendordata replaced by customerid, customername, billtocontactname,
        ''' shiptocontactname, recurinvoiceitems and customerdata. The shared names give identically
        ''' named elements, but the two classes have no common base type, so one cannot be passed
        ''' where the other is expected.
        ''' </summary>
        Private recordnoField As String

        Private prbatchkeyField As String

        Private prbatchField As String

        Private recordtypeField As String

        Private descriptionField As String

        Private stateField As String

        ''' <summary>
        ''' Typed element fields, as on recurbill: each serializes as a nested element and is
        ''' omitted while Nothing.
        ''' </summary>
        Private datecreatedField As datecreated

        Private datemodifiedField As datemodified

        Private termkeyField As String

        Private termnameField As String

        Private recordidField As String

        ''' <summary>
        ''' Text, not a number; the value is written exactly as set, with no formatting or rounding.
        ''' </summary>
        Private totalenteredField As String

        Private userkeyField As String

        Private docnumberField As String

        Private prmodulekeyField As String

        Private statusField As String

        Private schopkeyField As String

        Private entityField As String

        Private contractidField As String

        Private contractdescField As String

        ''' <summary>
        ''' customerid and customername are independent, so a name that does not match the id is
        ''' written without complaint.
        ''' </summary>
        Private customeridField As String

        Private customernameField As String

        Private usernameField As String

        ''' <summary>
        ''' Bill-to and ship-to names are single text elements, each carrying only a name string.
        ''' </summary>
        Private billtocontactnameField As String

        Private shiptocontactnameField As String

        Private locationkeyField As String

        ''' <summary>
        ''' Reuses recurlineitem for its children, so invoice lines and bill lines share one element
        ''' shape. Only the wrapper differs: &lt;recurinvoiceitems&gt; here versus
        ''' &lt;recurbillitems&gt; on recurbill.
        ''' </summary>
        Private recurinvoiceitemsField() As recurlineitem

        Private supdocidField As String

        Private externalurlField As String

        Private startdateField As startdate

        Private enddateField As enddate

        ''' <summary>
        ''' Same unparsed recurrence text as on recurbill; a value such as "0" or "-1" is stored and
        ''' written without any range check.
        ''' </summary>
        Private repeatcountField As String

        Private repeatbyField As String

        Private intervalField As String

        ''' <summary>
        ''' Final element of the invoice, matching the position of vendordata on recurbill.
        ''' </summary>
        Private customerdataField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prbatchkey() As String
            Get
                Return Me.prbatchkeyField
            End Get
            Set
                Me.prbatchkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prbatch() As String
            Get
                Return Me.prbatchField
            End Get
            Set
                Me.prbatchField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property recordtype() As String
            Get
                Return Me.recordtypeField
            End Get
            Set
                Me.recordtypeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property datemodified() As datemodified
            Get
                Return Me.datemodifiedField
            End Get
            Set
                Me.datemodifiedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property termkey() As String
            Get
                Return Me.termkeyField
            End Get
            Set
                Me.termkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property recordid() As String
            Get
                Return Me.recordidField
            End Get
            Set
                Me.recordidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property totalentered() As String
            Get
                Return Me.totalenteredField
            End Get
            Set
                Me.totalenteredField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property userkey() As String
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property docnumber() As String
            Get
                Return Me.docnumberField
            End Get
            Set
                Me.docnumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property prmodulekey() As String
            Get
                Return Me.prmodulekeyField
            End Get
            Set
                Me.prmodulekeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property schopkey() As String
            Get
                Return Me.schopkeyField
            End Get
            Set
                Me.schopkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property entity() As String
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property contractid() As String
            Get
                Return Me.contractidField
            End Get
            Set
                Me.contractidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property contractdesc() As String
            Get
                Return Me.contractdescField
            End Get
            Set
                Me.contractdescField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property customername() As String
            Get
                Return Me.customernameField
            End Get
            Set
                Me.customernameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property billtocontactname() As String
            Get
                Return Me.billtocontactnameField
            End Get
            Set
                Me.billtocontactnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property shiptocontactname() As String
            Get
                Return Me.shiptocontactnameField
            End Get
            Set
                Me.shiptocontactnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property locationkey() As String
            Get
                Return Me.locationkeyField
            End Get
            Set
                Me.locationkeyField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=False)>
        Public Property recurinvoiceitems() As recurlineitem()
            Get
                ' Hands out the live array, so edits to its entries reach this invoice without a
                ' set call.
                Return Me.recurinvoiceitemsField
            End Get
            Set
                ' A Nothing assignment removes the whole <recurinvoiceitems> wrapper from the
                ' output.
                Me.recurinvoiceitemsField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property externalurl() As String
            Get
                Return Me.externalurlField
            End Get
            Set
                Me.externalurlField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property repeatcount() As String
            Get
                Return Me.repeatcountField
            End Get
            Set
                Me.repeatcountField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property repeatby() As String
            Get
                Return Me.repeatbyField
            End Get
            Set
                Me.repeatbyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property interval() As String
            Get
                Return Me.intervalField
            End Get
            Set
                Me.intervalField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property customerdata() As String
            Get
                Return Me.customerdataField
            End Get
            Set
                Me.customerdataField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class customerachinfo

        ''' <summary>
        ''' Root record for a customer's bank details: eight text elements tied to customerid, with
        ''' recordno identifying the record itself. There are no nested types or arrays, so the XML
        ''' is a flat list of children under &lt;customerachinfo&gt;, in declaration order.
        ''' </summary>
        Private recordnoField As String

        Private customeridField As String

        Private banknameField As String

        ''' <summary>
        ''' The two address lines are separate elements; a single address is not split or joined
        ''' here.
        ''' </summary>
        Private bankadd1Field As String

        Private bankadd2Field As String

        ''' <summary>
        ''' Stored and written exactly as given, with no format or length check.
        ''' </summary>
        Private abaField As String

        ''' <summary>
        ''' Kept as text rather than a number, so a value such as "000123" round-trips unchanged
        ''' instead of becoming 123.
        ''' </summary>
        Private accountnumberField As String

        ''' <summary>
        ''' Free text; no fixed list of account types is enforced here.
        ''' </summary>
        Private bankaccounttypeField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property bankname() As String
            Get
                Return Me.banknameField
            End Get
            Set
                Me.banknameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property bankadd1() As String
            Get
                Return Me.bankadd1Field
            End Get
            Set
                Me.bankadd1Field = Value
            End Set
        End Property

        '''<remarks/>
        Public Property bankadd2() As String
            Get
                Return Me.bankadd2Field
            End Get
            Set
                Me.bankadd2Field = Value
            End Set
        End Property

        '''<remarks/>
        Public Property aba() As String
            Get
                Return Me.abaField
            End Get
            Set
                Me.abaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property accountnumber() As String
            Get
                Return Me.accountnumberField
            End Get
            Set
                Me.accountnumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property bankaccounttype() As String
            Get
                Return Me.bankaccounttypeField
            End Get
            Set
                Me.bankaccounttypeField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class customerchargecard

        ''' <summary>
        ''' Root record for a charge card held for a customer. The fields are text apart from
        ''' mailaddress, which is a nested element type.
        ''' </summary>
        Private recordnoField As String

        Private customeridField As String

        ''' <summary>
        ''' cardnum and maskcardnum are independent fields. Neither is derived from the other, so
        ''' each carries whatever the caller set, and both are written when both are set.
        ''' </summary>
        Private cardnumField As String

        Private maskcardnumField As String

        Private cardtypeField As String

        ''' <summary>
        ''' Month and year are separate text elements. A month set as "07" stays "07" and is not
        ''' reduced to 7, and no check ties the pair to a real calendar month.
        ''' </summary>
        Private exp_monthField As String

        Private exp_yearField As String

        Private descriptionField As String

        ''' <summary>
        ''' defaultcard and usebilltoaddr are flags stored as text. Values such as "true", "True" or
        ''' "1" all pass through unchanged, so the caller must supply whatever spelling the receiver
        ''' expects.
        ''' </summary>
        Private defaultcardField As String

        Private usebilltoaddrField As String

        Private statusField As String

        ''' <summary>
        ''' Nested address element. It is written whenever it is set, whatever usebilltoaddr says,
        ''' because nothing here links the two.
        ''' </summary>
        Private mailaddressField As mailaddress

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property cardnum() As String
            Get
                Return Me.cardnumField
            End Get
            Set
                Me.cardnumField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property maskcardnum() As String
            Get
                Return Me.maskcardnumField
            End Get
            Set
                Me.maskcardnumField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property cardtype() As String
            Get
                Return Me.cardtypeField
            End Get
            Set
                Me.cardtypeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property exp_month() As String
            Get
                Return Me.exp_monthField
            End Get
            Set
                Me.exp_monthField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property exp_year() As String
            Get
                Return Me.exp_yearField
            End Get
            Set
                Me.exp_yearField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property defaultcard() As String
            Get
                Return Me.defaultcardField
            End Get
            Set
                Me.defaultcardField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property usebilltoaddr() As String
            Get
                Return Me.usebilltoaddrField
            End Get
            Set
                Me.usebilltoaddrField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property mailaddress() As mailaddress
            Get
                ' Returns the same mailaddress instance, so changes made through the result change
                ' this card record.
                Return Me.mailaddressField
            End Get
            Set
                Me.mailaddressField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class appaymentrequest

        ''' <summary>
        ''' Root record for a payables payment request. All members are text except paymentdate,
        ''' which is a nested element type.
        ''' </summary>
        Private recordnoField As String

        Private vendoridField As String

        Private vendornameField As String

        Private paymenttypeField As String

        ''' <summary>
        ''' paymentdate is a typed nested element, while receiptdate just below is a plain text
        ''' element. The two dates therefore take different XML shapes and need to be filled
        ''' differently.
        ''' </summary>
        Private paymentdateField As paymentdate

        Private receiptdateField As String

        ''' <summary>
        ''' paymentamount and the later paymenttrxamount are separate text values. Nothing converts
        ''' between them or checks them against currency, so any relation between them has to be set
        ''' by the caller.
        ''' </summary>
        Private paymentamountField As String

        Private documentnumberField As String

        Private memoField As String

        Private stateField As String

        Private statusField As String

        Private bankaccountidField As String

        ''' <summary>
        ''' A text timestamp, unlike the typed datemodified element used by the recurring records.
        ''' </summary>
        Private whenmodifiedField As String

        Private termnameField As String

        ''' <summary>
        ''' cleared and cleareddate are independent, so a date can be set without the flag, or the
        ''' flag without a date.
        ''' </summary>
        Private clearedField As String

        Private cleareddateField As String

        ''' <summary>
        ''' A flag kept as text and written verbatim.
        ''' </summary>
        Private systemgeneratedField As String

        Private vendordueField As String

        ''' <summary>
        ''' Currency is a text code with no lookup or validation here.
        ''' </summary>
        Private currencyField As String

        Private paymenttrxamountField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorname() As String
            Get
                Return Me.vendornameField
            End Get
            Set
                Me.vendornameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paymenttype() As String
            Get
                Return Me.paymenttypeField
            End Get
            Set
                Me.paymenttypeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paymentdate() As paymentdate
            Get
                ' Returns the stored paymentdate object itself, so edits through it affect this
                ' request.
                Return Me.paymentdateField
            End Get
            Set
                Me.paymentdateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property receiptdate() As String
            Get
                Return Me.receiptdateField
            End Get
            Set
                Me.receiptdateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paymentamount() As String
            Get
                Return Me.paymentamountField
            End Get
            Set
                Me.paymentamountField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property documentnumber() As String
            Get
                Return Me.documentnumberField
            End Get
            Set
                Me.documentnumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property bankaccountid() As String
            Get
                Return Me.bankaccountidField
            End Get
            Set
                Me.bankaccountidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property cleared() As String
            Get
                Return Me.clearedField
            End Get
            Set
                Me.clearedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property cleareddate() As String
            Get
                Return Me.cleareddateField
            End Get
            Set
                Me.cleareddateField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property systemgenerated() As String
            Get
                Return Me.systemgeneratedField
            End Get
            Set
                Me.systemgeneratedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vendordue() As String
            Get
                Return Me.vendordueField
            End Get
            Set
                Me.vendordueField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paymenttrxamount() As String
            Get
                Return Me.paymenttrxamountField
            End Get
            Set
                Me.paymenttrxamountField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class pricelistitem

        ''' <summary>
        ''' Root record for one price list entry, all text apart from the typed datefrom and dateto
        ''' elements.
        ''' </summary>
        Private recordnoField As String

        Private pricelistidField As String

        Private itemidField As String

        Private productlineidField As String

        ''' <summary>
        ''' The underscore is part of the element name, so the tag is &lt;item_line&gt;, and
        ''' incoming XML must use that exact spelling.
        ''' </summary>
        Private item_lineField As String

        ''' <summary>
        ''' The validity window uses two typed nested elements. No check ensures that dateto falls
        ''' after datefrom.
        ''' </summary>
        Private datefromField As datefrom

        Private datetoField As dateto

        ''' <summary>
        ''' The quantity limits are unparsed text. A minimum of "10" and a maximum of "5" are both
        ''' accepted and written as they are, with no ordering check.
        ''' </summary>
        Private qtylimitminField As String

        Private qtylimitmaxField As String

        ''' <summary>
        ''' value and valuetype are stored separately; how value is read, as an amount or a
        ''' percentage for example, depends on whatever valuetype holds, and that is never checked
        ''' here.
        ''' </summary>
        Private valueField As String

        Private valuetypeField As String

        ''' <summary>
        ''' fixed and sale are text flags written exactly as set.
        ''' </summary>
        Private fixedField As String

        Private saleField As String

        Private statusField As String

        Private currencyField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property pricelistid() As String
            Get
                Return Me.pricelistidField
            End Get
            Set
                Me.pricelistidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property productlineid() As String
            Get
                Return Me.productlineidField
            End Get
            Set
                Me.productlineidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property item_line() As String
            Get
                Return Me.item_lineField
            End Get
            Set
                Me.item_lineField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property datefrom() As datefrom
            Get
                Return Me.datefromField
            End Get
            Set
                Me.datefromField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property dateto() As dateto
            Get
                Return Me.datetoField
            End Get
            Set
                Me.datetoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property qtylimitmin() As String
            Get
                Return Me.qtylimitminField
            End Get
            Set
                Me.qtylimitminField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property qtylimitmax() As String
            Get
                Return Me.qtylimitmaxField
            End Get
            Set
                Me.qtylimitmaxField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Value here is the setter's implicit parameter, which hides the property of the
                ' same name in Visual Basic's case-insensitive lookup. The Me. prefix targets the
                ' backing field, so this assignment stores the new value and does not call the
                ' property again.
                Me.valueField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property valuetype() As String
            Get
                Return Me.valuetypeField
            End Get
            Set
                Me.valuetypeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property fixed() As String
            Get
                Return Me.fixedField
            End Get
            Set
                Me.fixedField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property sale() As String
            Get
                Return Me.saleField
            End Get
            Set
                Me.saleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class vsoeitempricelist

        ''' <summary>
        ''' Root record named vsoeitempricelist. It is identified by key rather than recordno, and
        ''' besides its text fields it carries a string array and an array of priceentry elements.
        ''' </summary>
        Private keyField As String

        Private pricelistidField As String

        Private itemidField As String

        Private currencyField As String

        Private valuebaseField As String

        ''' <summary>
        ''' String array serialized through XmlArrayItem("category"). The values {"A", "B"} become a
        ''' &lt;percentbase&gt; wrapper holding
        ''' &lt;category&gt;A&lt;/category&gt;&lt;category&gt;B&lt;/category&gt;. Nothing omits the
        ''' wrapper, and an empty array writes an empty one.
        ''' </summary>
        Private percentbaseField() As String

        ''' <summary>
        ''' percentof is plain text and is not checked against the categories in percentbase.
        ''' </summary>
        Private percentofField As String

        Private statusField As String

        ''' <summary>
        ''' version is text and is not compared or incremented by this class.
        ''' </summary>
        Private versionField As String

        ''' <summary>
        ''' Price entries go in a &lt;priceentries&gt; wrapper, one &lt;priceentry&gt; child per
        ''' array item.
        ''' </summary>
        Private priceentriesField() As priceentry

        '''<remarks/>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property pricelistid() As String
            Get
                Return Me.pricelistidField
            End Get
            Set
                Me.pricelistidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property valuebase() As String
            Get
                Return Me.valuebaseField
            End Get
            Set
                Me.valuebaseField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("category", IsNullable:=False)>
        Public Property percentbase() As String()
            Get
                ' Returns the live string array; replacing one of its items changes the categories
                ' that serialize.
                Return Me.percentbaseField
            End Get
            Set
                Me.percentbaseField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property percentof() As String
            Get
                Return Me.percentofField
            End Get
            Set
                Me.percentofField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("priceentry", IsNullable:=False)>
        Public Property priceentries() As priceentry()
            Get
                ' Returns the stored priceentry array without copying it.
                Return Me.priceentriesField
            End Get
            Set
                Me.priceentriesField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class smarteventlog

        ''' <summary>
        ''' Root record for one logged smart event: seven flat text elements with no nested types or
        ''' arrays.
        ''' </summary>
        Private recordnoField As String

        Private smartlinkidField As String

        Private topicField As String

        Private ownerobjectField As String

        ''' <summary>
        ''' timestamp is text, so whatever format the source uses is kept unchanged.
        ''' </summary>
        Private timestampField As String

        Private useridField As String

        Private objectkeyField As String

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property smartlinkid() As String
            Get
                Return Me.smartlinkidField
            End Get
            Set
                Me.smartlinkidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property topic() As String
            Get
                Return Me.topicField
            End Get
            Set
                Me.topicField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ownerobject() As String
            Get
                Return Me.ownerobjectField
            End Get
            Set
                Me.ownerobjectField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property timestamp() As String
            Get
                Return Me.timestampField
            End Get
            Set
                Me.timestampField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property userid() As String
            Get
                Return Me.useridField
            End Get
            Set
                Me.useridField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property objectkey() As String
            Get
                Return Me.objectkeyField
            End Get
            Set
                Me.objectkeyField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class icitemtotals

        ''' <summary>
        ''' Unlike the arrays elsewhere in this file, this one uses XmlElement, so there is no
        ''' wrapper. Three items serialize as three sibling &lt;itemtotal&gt; elements directly
        ''' under &lt;icitemtotals&gt;, and a Nothing or empty array leaves the root with no
        ''' children.
        ''' </summary>
        Private itemtotalField() As itemtotal

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("itemtotal")>
        Public Property itemtotal() As itemtotal()
            Get
                ' Returns the live array, so changes to its entries change what serializes.
                Return Me.itemtotalField
            End Get
            Set
                Me.itemtotalField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class itemtotal

        ''' <summary>
        ''' Serves both as a root document of its own and as the element type repeated inside
        ''' icitemtotals. When nested, the XmlRoot attribute is not used, and the element name comes
        ''' from the XmlElement attribute on icitemtotals.itemtotal.
        ''' </summary>
        Private itemidField As String

        Private warehouseidField As String

        ''' <summary>
        ''' aislekey, rowkey and binkey are separate text elements and are not combined or checked
        ''' against warehouseid.
        ''' </summary>
        Private aislekeyField As String

        Private rowkeyField As String

        Private binkeyField As String

        ''' <summary>
        ''' The onhand, onorder and onhold quantities are text, so no sum or balance is worked out
        ''' here; "5" and "5.0" stay distinct strings.
        ''' </summary>
        Private onhandField As String

        Private onorderField As String

        Private onholdField As String

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As String
            Get
                Return Me.warehouseidField
            End Get
            Set
                Me.warehouseidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property aislekey() As String
            Get
                Return Me.aislekeyField
            End Get
            Set
                Me.aislekeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property rowkey() As String
            Get
                Return Me.rowkeyField
            End Get
            Set
                Me.rowkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property binkey() As String
            Get
                Return Me.binkeyField
            End Get
            Set
                Me.binkeyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property onhand() As String
            Get
                Return Me.onhandField
            End Get
            Set
                Me.onhandField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property onorder() As String
            Get
                Return Me.onorderField
            End Get
            Set
                Me.onorderField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property onhold() As String
            Get
                Return Me.onholdField
            End Get
            Set
                Me.onholdField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class allocation

        ''' <summary>
        ''' Root record for an allocation definition: text fields plus an array of entry elements.
        ''' </summary>
        Private recordnoField As String

        Private allocationidField As String

        Private descriptionField As String

        ''' <summary>
        ''' allocateby and allocateto are free text, and no fixed set of methods or targets is
        ''' enforced.
        ''' </summary>
        Private allocatebyField As String

        Private allocatetoField As String

        Private docnumberField As String

        Private statusField As String

        ''' <summary>
        ''' Entries go in an &lt;allocationentries&gt; wrapper with one &lt;entry&gt; child each,
        ''' through the XmlArrayItem attribute on the property.
        ''' </summary>
        Private allocationentriesField() As entry

        '''<remarks/>
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property allocationid() As String
            Get
                Return Me.allocationidField
            End Get
            Set
                Me.allocationidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property allocateby() As String
            Get
                Return Me.allocatebyField
            End Get
            Set
                Me.allocatebyField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property allocateto() As String
            Get
                Return Me.allocatetoField
            End Get
            Set
                Me.allocatetoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property docnumber() As String
            Get
                Return Me.docnumberField
            End Get
            Set
                Me.docnumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("entry", IsNullable:=False)>
        Public Property allocationentries() As entry()
            Get
                ' Returns the stored entry array itself, not a copy.
                Return Me.allocationentriesField
            End Get
            Set
                Me.allocationentriesField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class allocationentries

        ''' <summary>
        ''' Standalone root class whose single property repeats &lt;entry&gt; with no extra wrapper.
        ''' Serialized on its own, it produces an &lt;allocationentries&gt; element with
        ''' &lt;entry&gt; children, the same layout that allocation.allocationentries gives inside
        ''' an allocation, although that property is typed entry() and not this class.
        ''' </summary>
        Private entryField() As entry

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("entry")>
        Public Property entry() As entry()
            Get
                ' Returns the live array; a Nothing value leaves the root element empty.
                Return Me.entryField
            End Get
            Set
                Me.entryField = Value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class cctransaction

        ''' <summary>
        ''' The identifier here is named record, so its element is &lt;record&gt;, not
        ''' &lt;recordno&gt; as in the other classes.
        ''' </summary>
        Private recordField As String

        Private descriptionField As String

        Private chargecardidField As String

        Private payeeField As String

        Private referencenoField As String

        ''' <summary>
        ''' Uses the same typed paymentdate element as appaymentrequest, so both records share one
        ''' date structure.
        ''' </summary>
        Private paymentdateField As paymentdate

        ''' <summary>
        ''' Payment items go in a &lt;ccpayitems&gt; wrapper with one &lt;ccpayitem&gt; child per
        ''' array entry.
        ''' </summary>
        Private ccpayitemsField() As ccpayitem

        '''<remarks/>
        Public Property record() As String
            Get
                Return Me.recordField
            End Get
            Set
                Me.recordField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property chargecardid() As String
            Get
                Return Me.chargecardidField
            End Get
            Set
                Me.chargecardidField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property payee() As String
            Get
                Return Me.payeeField
            End Get
            Set
                Me.payeeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property paymentdate() As paymentdate
            Get
                Return Me.paymentdateField
            End Get
            Set
                Me.paymentdateField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("ccpayitem", IsNullable:=False)>
        Public Property ccpayitems() As ccpayitem()
            Get
                ' Returns the stored array without copying it, so edits to its entries change this
                ' transaction.
                Return Me.ccpayitemsField
            End Get
            Set
                ' Stores the caller's array reference; setting Nothing removes the <ccpayitems>
                ' wrapper from the output.
                Me.ccpayitemsField = Value
            End Set
        End Property

    End Class

End Namespace
