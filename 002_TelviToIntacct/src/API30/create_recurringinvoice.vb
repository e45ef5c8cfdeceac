' Holds the values of a create_recurringinvoice request for XmlSerializer. It follows the same
' pattern as create_invoice: one wrapper-typed property per child element, with Nothing meaning
' the element is omitted. It adds schedule values such as startdate, ending, interval and eom,
' recurlineitem entries, and a block of payment values. Two properties are choices resolved by
' runtime type: Items may hold several exchange-rate elements, while Item holds at most one of
' bankaccountid or glaccountkey. Property declaration order is the order of the child elements, so
' the payment block follows recurinvoiceitems whenever both are present.
Imports System.Xml.Serialization

Namespace API30
    ''' <summary>
    ''' Written as its own root element named create_recurringinvoice, in no namespace. Unlike
    ''' create_apaccountlabel there is no constructor, so every property starts as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_recurringinvoice

        ''' <summary>
        ''' Every field here is a reference that starts as Nothing. A request that sets only
        ''' customerid serializes as a create_recurringinvoice element with a single customerid
        ''' child.
        ''' </summary>
        Private customeridField As customerid

        Private datecreatedField As datecreated

        Private recordidField As recordid

        Private docnumberField As docnumber

        Private descriptionField As description

        Private contractidField As contractid

        Private contractdescField As contractdesc

        Private termnameField As termname

        Private currencyField As currency

        ''' <summary>
        ''' Typed as Object so one array can carry the exchange-rate types listed on Items, and the
        ''' runtime type of each entry decides its element name.
        ''' </summary>
        Private itemsField() As Object

        Private statusField As status

        Private supdocidField As supdocid

        Private billtocontactnameField As billtocontactname

        Private shiptocontactnameField As shiptocontactname

        ''' <summary>
        ''' startdate, ending, modenew, interval and eom are independent optional elements. This
        ''' class does not check that they fit together, so any combination the caller sets is
        ''' written as given.
        ''' </summary>
        Private startdateField As startdate

        Private endingField As ending

        Private modenewField As modenew

        Private intervalField As interval

        Private eomField As eom

        ''' <summary>
        ''' Holds recurlineitem objects, a different element type from the lineitem entries of
        ''' create_invoice. The serializer names each child recurlineitem.
        ''' </summary>
        Private recurinvoiceitemsField() As recurlineitem

        ''' <summary>
        ''' From paymethod to the end, each field is another optional child element written only
        ''' when set. Nothing in this class ties them together, so the caller decides which ones a
        ''' given request carries.
        ''' </summary>
        Private paymethodField As paymethod

        Private payinfullField As payinfull

        Private paymentamountField As paymentamount

        Private customercreditcardkeyField As customercreditcardkey

        Private customerbankaccountkeyField As customerbankaccountkey

        Private creditcardtypeField As creditcardtype

        Private expirednotifyField As expirednotify

        Private expirednotifyemailField As expirednotifyemail

        Private accounttypeField As accounttype

        ''' <summary>
        ''' A single Object slot rather than an array, so it can hold one bankaccountid or one
        ''' glaccountkey, never both at once.
        ''' </summary>
        Private itemField As Object

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        ''' <summary>
        ''' recordid and docnumber sit between datecreated and description in the output, and both
        ''' are omitted when Nothing.
        ''' </summary>
        Public Property recordid() As recordid
            Get
                Return Me.recordidField
            End Get
            Set(ByVal value As recordid)
                Me.recordidField = value
            End Set
        End Property

        Public Property docnumber() As docnumber
            Get
                Return Me.docnumberField
            End Get
            Set(ByVal value As docnumber)
                Me.docnumberField = value
            End Set
        End Property

        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As description)
                Me.descriptionField = value
            End Set
        End Property

        Public Property contractid() As contractid
            Get
                Return Me.contractidField
            End Get
            Set(ByVal value As contractid)
                Me.contractidField = value
            End Set
        End Property

        Public Property contractdesc() As contractdesc
            Get
                Return Me.contractdescField
            End Get
            Set(ByVal value As contractdesc)
                Me.contractdescField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
            End Set
        End Property

        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries are written in array order, each as the element matching its type: exchrate,
        ''' exchratedate or exchratetype. A two-entry array of an exchrate and an exchratedate
        ''' writes an exchrate element and then an exchratedate element between currency and status.
        ''' An entry of any other type makes serialization throw InvalidOperationException, and
        ''' Nothing writes no exchange-rate element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))> _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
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

        Public Property supdocid() As supdocid
            Get
                Return Me.supdocidField
            End Get
            Set(ByVal value As supdocid)
                Me.supdocidField = value
            End Set
        End Property

        Public Property billtocontactname() As billtocontactname
            Get
                Return Me.billtocontactnameField
            End Get
            Set(ByVal value As billtocontactname)
                Me.billtocontactnameField = value
            End Set
        End Property

        Public Property shiptocontactname() As shiptocontactname
            Get
                Return Me.shiptocontactnameField
            End Get
            Set(ByVal value As shiptocontactname)
                Me.shiptocontactnameField = value
            End Set
        End Property

        Public Property startdate() As startdate
            Get
                Return Me.startdateField
            End Get
            Set(ByVal value As startdate)
                Me.startdateField = value
            End Set
        End Property

        Public Property ending() As ending
            Get
                Return Me.endingField
            End Get
            Set(ByVal value As ending)
                Me.endingField = value
            End Set
        End Property

        Public Property modenew() As modenew
            Get
                Return Me.modenewField
            End Get
            Set(ByVal value As modenew)
                Me.modenewField = value
            End Set
        End Property

        Public Property interval() As interval
            Get
                Return Me.intervalField
            End Get
            Set(ByVal value As interval)
                Me.intervalField = value
            End Set
        End Property

        Public Property eom() As eom
            Get
                Return Me.eomField
            End Get
            Set(ByVal value As eom)
                Me.eomField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a recurinvoiceitems wrapper after eom, with one recurlineitem child per
        ''' entry. A Nothing array omits the wrapper, and an empty array writes it with no children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=False)> _
        Public Property recurinvoiceitems() As recurlineitem()
            Get
                Return Me.recurinvoiceitemsField
            End Get
            Set(ByVal value As recurlineitem())
                Me.recurinvoiceitemsField = value
            End Set
        End Property

        Public Property paymethod() As paymethod
            Get
                Return Me.paymethodField
            End Get
            Set(ByVal value As paymethod)
                Me.paymethodField = value
            End Set
        End Property

        ''' <summary>
        ''' payinfull and paymentamount are stored independently. Setting both writes both elements,
        ''' and this class does not resolve any conflict between them.
        ''' </summary>
        Public Property payinfull() As payinfull
            Get
                Return Me.payinfullField
            End Get
            Set(ByVal value As payinfull)
                Me.payinfullField = value
            End Set
        End Property

        Public Property paymentamount() As paymentamount
            Get
                Return Me.paymentamountField
            End Get
            Set(ByVal value As paymentamount)
                Me.paymentamountField = value
            End Set
        End Property

        Public Property customercreditcardkey() As customercreditcardkey
            Get
                Return Me.customercreditcardkeyField
            End Get
            Set(ByVal value As customercreditcardkey)
                Me.customercreditcardkeyField = value
            End Set
        End Property

        Public Property customerbankaccountkey() As customerbankaccountkey
            Get
                Return Me.customerbankaccountkeyField
            End Get
            Set(ByVal value As customerbankaccountkey)
                Me.customerbankaccountkeyField = value
            End Set
        End Property

        Public Property creditcardtype() As creditcardtype
            Get
                Return Me.creditcardtypeField
            End Get
            Set(ByVal value As creditcardtype)
                Me.creditcardtypeField = value
            End Set
        End Property

        Public Property expirednotify() As expirednotify
            Get
                Return Me.expirednotifyField
            End Get
            Set(ByVal value As expirednotify)
                Me.expirednotifyField = value
            End Set
        End Property

        Public Property expirednotifyemail() As expirednotifyemail
            Get
                Return Me.expirednotifyemailField
            End Get
            Set(ByVal value As expirednotifyemail)
                Me.expirednotifyemailField = value
            End Set
        End Property

        ''' <summary>
        ''' accounttype is written immediately before the bankaccountid or glaccountkey element held
        ''' by Item, because Item is declared last.
        ''' </summary>
        Public Property accounttype() As accounttype
            Get
                Return Me.accounttypeField
            End Get
            Set(ByVal value As accounttype)
                Me.accounttypeField = value
            End Set
        End Property

        ''' <summary>
        ''' The runtime type picks the element: a bankaccountid object writes bankaccountid, and a
        ''' glaccountkey object writes glaccountkey. The chosen element is the last child, after
        ''' accounttype. Nothing writes neither element, and any other type makes serialization
        ''' throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(bankaccountid)), _
         System.Xml.Serialization.XmlElementAttribute("glaccountkey", GetType(glaccountkey))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class
End Namespace
