' Maps records of the API's XML namespace onto .NET objects that XmlSerializer can read from and
' write to XML. Each class is an anonymous schema type that can also serve as a document root, and
' each public read-write property becomes a child element with the same name. A caller either has
' a serializer fill these objects from a response, or sets the properties and serializes the
' objects into a request. Parent records hold their children either as nested objects or as
' arrays. Depending on the attribute used, an array appears inside a wrapper element or as
' repeated sibling elements. No class validates, converts or computes anything, and nearly every
' scalar is kept as the raw text the XML carried.
Option Strict On
Option Explicit On
Option Infer On
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Xml

Namespace API21

    ''' <summary>
    ''' Holds a redirect target and its expiry as two text values. XmlType and XmlRoot put its
    ''' elements in the API namespace, as they do for every class here, so XML whose elements use
    ''' another namespace or none will not bind to these properties. IsNullable false on the root
    ''' means a Nothing object is never written as an xsi:nil root. Serializable allows runtime
    ''' serialization of the private fields. DebuggerStepThrough makes the debugger step over these
    ''' accessors, and DesignerCategory("code") keeps the designer from trying to open the class.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class redirectinfo
        
        ''' <summary>
        ''' Stays Nothing until it is set or read from a url element; while it is Nothing the
        ''' serializer leaves the element out instead of writing it empty.
        ''' </summary>
        Private urlField As String
        
        ''' <summary>
        ''' Kept as text, unlike sessioninfo.expires, which is a Double, so any content of the
        ''' element loads without a parse error, numeric or not.
        ''' </summary>
        Private expiresField As String
        
        Public Property url() As String
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property
        
        Public Property expires() As String
            Get
                Return Me.expiresField
            End Get
            Set
                Me.expiresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One trial-balance row: an account number with its opening balance, debit total, credit total
    ''' and closing balance, optionally narrowed by department and location. All the figures are
    ''' strings, so any arithmetic between them has to parse them first. Parsing with the current
    ''' culture can misread a value such as 1,234.50 on a machine whose decimal separator is a
    ''' comma.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class trialbalance
        
        ''' <summary>
        ''' Kept as text, so leading zeros or separators in the account number survive a round trip
        ''' unchanged.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' The four balance fields are independent strings, and nothing here checks that they agree
        ''' with one another.
        ''' </summary>
        Private startbalanceField As String
        
        Private debitsField As String
        
        Private creditsField As String
        
        Private endbalanceField As String
        
        ''' <summary>
        ''' Optional dimension. When it is Nothing the element is omitted on output; an empty string
        ''' instead produces an empty element.
        ''' </summary>
        Private departmentidField As String
        
        Private locationidField As String
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        Public Property startbalance() As String
            Get
                Return Me.startbalanceField
            End Get
            Set
                Me.startbalanceField = value
            End Set
        End Property
        
        Public Property debits() As String
            Get
                Return Me.debitsField
            End Get
            Set
                Me.debitsField = value
            End Set
        End Property
        
        Public Property credits() As String
            Get
                Return Me.creditsField
            End Get
            Set
                Me.creditsField = value
            End Set
        End Property
        
        Public Property endbalance() As String
            Get
                Return Me.endbalanceField
            End Get
            Set
                Me.endbalanceField = value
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
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A vendor master record. It combines identification, terms and accounting defaults, four
    ''' nested objects, a contact list, 1099 reporting values and settings for several payment
    ''' channels. The nested objects are written as child elements named after their properties,
    ''' each through its own type's mapping. Flags such as achenabled, wireenabled and checkenabled
    ''' are strings, not Booleans, so whatever text the XML carries passes through unchanged and
    ''' callers must compare it themselves.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class vendor
        
        ''' <summary>
        ''' Text rather than a number, so an id with leading zeros keeps them.
        ''' </summary>
        Private vendoridField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Refers to another vendor by id only; the class holds no object reference and does not
        ''' resolve it.
        ''' </summary>
        Private parentidField As String
        
        Private termnameField As String
        
        Private glaccountnoField As String
        
        Private accountlabelField As String
        
        Private vendtypeField As String
        
        ''' <summary>
        ''' Stored as text, so formatting such as dashes is kept exactly as supplied.
        ''' </summary>
        Private taxidField As String
        
        ''' <summary>
        ''' Credit limit and total due are both text; convert them with an explicit culture before
        ''' comparing them.
        ''' </summary>
        Private creditlimitField As String
        
        Private totaldueField As String
        
        Private billingtypeField As String
        
        Private vendoraccountnoField As String
        
        Private commentsField As String
        
        Private statusField As String
        
        Private currencyField As String
        
        Private onetimeField As String
        
        ''' <summary>
        ''' A timestamp kept as text in whatever format the XML supplies. Comparing two values as
        ''' strings orders them correctly only if that format is fixed-width and starts with the
        ''' most significant part.
        ''' </summary>
        Private whenmodifiedField As String
        
        ''' <summary>
        ''' The property declared with this type shares its name. Inside this class, in expression
        ''' context, the bare name binds to the property, so new code here that needs the type
        ''' itself should qualify it with the namespace.
        ''' </summary>
        Private primaryField As primary
        
        ''' <summary>
        ''' Same naming overlap as primary: property and type are both called returnto.
        ''' </summary>
        Private returntoField As returnto
        
        ''' <summary>
        ''' Same naming overlap: property and type are both called payto.
        ''' </summary>
        Private paytoField As payto
        
        ''' <summary>
        ''' Same naming overlap: property and type are both called contactinfo.
        ''' </summary>
        Private contactinfoField As contactinfo
        
        ''' <summary>
        ''' Backing array for the wrapped contactlist element described on its property; Nothing
        ''' means the wrapper is absent.
        ''' </summary>
        Private contactlistField() As contactitem
        
        Private form1099Field As String
        
        Private name1099Field As String
        
        Private paymentnotifyField As String
        
        Private achenabledField As String
        
        Private wireenabledField As String
        
        Private checkenabledField As String
        
        ''' <summary>
        ''' Routing and account numbers are strings so that leading zeros are kept, which a numeric
        ''' type would drop.
        ''' </summary>
        Private achbankroutingnumberField As String
        
        Private achaccountnumberField As String
        
        Private achaccounttypeField As String
        
        Private achremittancetypeField As String
        
        Private wirebanknameField As String
        
        ''' <summary>
        ''' Kept as text for the same reason as the ACH routing number.
        ''' </summary>
        Private wirebankroutingnumberField As String
        
        Private wireaccountnumberField As String
        
        Private wireaccounttypeField As String
        
        ''' <summary>
        ''' The three fields starting pmplus describe one more remittance channel next to ACH and
        ''' wire; they are plain strings with no rules linking them to the enabled flags.
        ''' </summary>
        Private pmplusremittancetypeField As String
        
        Private pmplusemailField As String
        
        Private pmplusfaxField As String
        
        Private displaytermdiscountField As String
        
        Private supdocidField As String
        
        Private mergepaymentreqField As String
        
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property parentid() As String
            Get
                Return Me.parentidField
            End Get
            Set
                Me.parentidField = value
            End Set
        End Property
        
        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = value
            End Set
        End Property
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set
                Me.accountlabelField = value
            End Set
        End Property
        
        Public Property vendtype() As String
            Get
                Return Me.vendtypeField
            End Get
            Set
                Me.vendtypeField = value
            End Set
        End Property
        
        Public Property taxid() As String
            Get
                Return Me.taxidField
            End Get
            Set
                Me.taxidField = value
            End Set
        End Property
        
        Public Property creditlimit() As String
            Get
                Return Me.creditlimitField
            End Get
            Set
                Me.creditlimitField = value
            End Set
        End Property
        
        Public Property totaldue() As String
            Get
                Return Me.totaldueField
            End Get
            Set
                Me.totaldueField = value
            End Set
        End Property
        
        Public Property billingtype() As String
            Get
                Return Me.billingtypeField
            End Get
            Set
                Me.billingtypeField = value
            End Set
        End Property
        
        Public Property vendoraccountno() As String
            Get
                Return Me.vendoraccountnoField
            End Get
            Set
                Me.vendoraccountnoField = value
            End Set
        End Property
        
        Public Property comments() As String
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property
        
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property onetime() As String
            Get
                Return Me.onetimeField
            End Get
            Set
                Me.onetimeField = value
            End Set
        End Property
        
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, so renaming the property changes the XML
        ''' element unless an XmlElement attribute pins the old name.
        ''' </summary>
        Public Property primary() As primary
            Get
                Return Me.primaryField
            End Get
            Set
                Me.primaryField = value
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
        
        Public Property contactinfo() As contactinfo
            Get
                Return Me.contactinfoField
            End Get
            Set
                Me.contactinfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a contactlist wrapper with one contactitem child per entry, so two entries
        ''' give a contactlist element holding two contactitem elements. IsNullable false means a
        ''' Nothing entry in the array produces no element rather than an xsi:nil one. A Nothing
        ''' array leaves out the wrapper entirely, while a zero-length array writes an empty
        ''' contactlist element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
        Public Property contactlist() As contactitem()
            Get
                Return Me.contactlistField
            End Get
            Set
                Me.contactlistField = value
            End Set
        End Property
        
        Public Property form1099() As String
            Get
                Return Me.form1099Field
            End Get
            Set
                Me.form1099Field = value
            End Set
        End Property
        
        Public Property name1099() As String
            Get
                Return Me.name1099Field
            End Get
            Set
                Me.name1099Field = value
            End Set
        End Property
        
        Public Property paymentnotify() As String
            Get
                Return Me.paymentnotifyField
            End Get
            Set
                Me.paymentnotifyField = value
            End Set
        End Property
        
        Public Property achenabled() As String
            Get
                Return Me.achenabledField
            End Get
            Set
                Me.achenabledField = value
            End Set
        End Property
        
        Public Property wireenabled() As String
            Get
                Return Me.wireenabledField
            End Get
            Set
                Me.wireenabledField = value
            End Set
        End Property
        
        Public Property checkenabled() As String
            Get
                Return Me.checkenabledField
            End Get
            Set
                Me.checkenabledField = value
            End Set
        End Property
        
        Public Property achbankroutingnumber() As String
            Get
                Return Me.achbankroutingnumberField
            End Get
            Set
                Me.achbankroutingnumberField = value
            End Set
        End Property
        
        Public Property achaccountnumber() As String
            Get
                Return Me.achaccountnumberField
            End Get
            Set
                Me.achaccountnumberField = value
            End Set
        End Property
        
        Public Property achaccounttype() As String
            Get
                Return Me.achaccounttypeField
            End Get
            Set
                Me.achaccounttypeField = value
            End Set
        End Property
        
        Public Property achremittancetype() As String
            Get
                Return Me.achremittancetypeField
            End Get
            Set
                Me.achremittancetypeField = value
            End Set
        End Property
        
        Public Property wirebankname() As String
            Get
                Return Me.wirebanknameField
            End Get
            Set
                Me.wirebanknameField = value
            End Set
        End Property
        
        Public Property wirebankroutingnumber() As String
            Get
                Return Me.wirebankroutingnumberField
            End Get
            Set
                Me.wirebankroutingnumberField = value
            End Set
        End Property
        
        Public Property wireaccountnumber() As String
            Get
                Return Me.wireaccountnumberField
            End Get
            Set
                Me.wireaccountnumberField = value
            End Set
        End Property
        
        Public Property wireaccounttype() As String
            Get
                Return Me.wireaccounttypeField
            End Get
            Set
                Me.wireaccounttypeField = value
            End Set
        End Property
        
        Public Property pmplusremittancetype() As String
            Get
                Return Me.pmplusremittancetypeField
            End Get
            Set
                Me.pmplusremittancetypeField = value
            End Set
        End Property
        
        Public Property pmplusemail() As String
            Get
                Return Me.pmplusemailField
            End Get
            Set
                Me.pmplusemailField = value
            End Set
        End Property
        
        Public Property pmplusfax() As String
            Get
                Return Me.pmplusfaxField
            End Get
            Set
                Me.pmplusfaxField = value
            End Set
        End Property
        
        Public Property displaytermdiscount() As String
            Get
                Return Me.displaytermdiscountField
            End Get
            Set
                Me.displaytermdiscountField = value
            End Set
        End Property
        
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property
        
        Public Property mergepaymentreq() As String
            Get
                Return Me.mergepaymentreqField
            End Get
            Set
                Me.mergepaymentreqField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a vendor's id and name with a visibility object, which is written as a nested element
    ''' through its own type's mapping.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class vendorvisibility
        
        Private vendoridField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' The property declared with this type shares its name, so in expression context inside
        ''' this class the bare name visibility means the property, not the type.
        ''' </summary>
        Private visibilityField As visibility
        
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property visibility() As visibility
            Get
                Return Me.visibilityField
            End Get
            Set
                Me.visibilityField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Links a vendor to a location and an account number. recordno is the link's own key, and
    ''' vendorname and locationname carry display names for the two ids. The names sit beside the
    ''' ids with nothing keeping them in step; setting vendorid does not change vendorname.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class vendorentityaccount
        
        ''' <summary>
        ''' Text key for the link record itself, separate from both the vendor id and the location
        ''' id.
        ''' </summary>
        Private recordnoField As String
        
        Private vendoridField As String
        
        Private locationidField As String
        
        Private accountnoField As String
        
        Private vendornameField As String
        
        Private locationnameField As String
        
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = value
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
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property accountno() As String
            Get
                Return Me.accountnoField
            End Get
            Set
                Me.accountnoField = value
            End Set
        End Property
        
        Public Property vendorname() As String
            Get
                Return Me.vendornameField
            End Get
            Set
                Me.vendornameField = value
            End Set
        End Property
        
        Public Property locationname() As String
            Get
                Return Me.locationnameField
            End Get
            Set
                Me.locationnameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An accounts-payable payment header together with the items it is applied to. paymentamount
    ''' and paymenttrxamount are separate text values, and currency appears both here and on each
    ''' appaymentitem; the class does not reconcile the header with its lines.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class appayment
        
        ''' <summary>
        ''' Text key for the payment; its relation to refid is not enforced here.
        ''' </summary>
        Private keyField As String
        
        Private vendoridField As String
        
        Private paymentamountField As String
        
        Private refidField As String
        
        ''' <summary>
        ''' A structured date element of its own type rather than a string, unlike whenmodified on
        ''' the same record, so the two dates arrive in different shapes.
        ''' </summary>
        Private paymentdateField As paymentdate
        
        Private paymentmethodField As String
        
        Private financialentityField As String
        
        ''' <summary>
        ''' Free text; any set of allowed states is not checked by this class.
        ''' </summary>
        Private transactionstateField As String
        
        Private paymenttrxamountField As String
        
        Private currencyField As String
        
        Private whenmodifiedField As String
        
        Private appaymentitemsField() As appaymentitem
        
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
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
        
        Public Property paymentamount() As String
            Get
                Return Me.paymentamountField
            End Get
            Set
                Me.paymentamountField = value
            End Set
        End Property
        
        Public Property refid() As String
            Get
                Return Me.refidField
            End Get
            Set
                Me.refidField = value
            End Set
        End Property
        
        Public Property paymentdate() As paymentdate
            Get
                Return Me.paymentdateField
            End Get
            Set
                Me.paymentdateField = value
            End Set
        End Property
        
        Public Property paymentmethod() As String
            Get
                Return Me.paymentmethodField
            End Get
            Set
                Me.paymentmethodField = value
            End Set
        End Property
        
        Public Property financialentity() As String
            Get
                Return Me.financialentityField
            End Get
            Set
                Me.financialentityField = value
            End Set
        End Property
        
        Public Property transactionstate() As String
            Get
                Return Me.transactionstateField
            End Get
            Set
                Me.transactionstateField = value
            End Set
        End Property
        
        Public Property paymenttrxamount() As String
            Get
                Return Me.paymenttrxamountField
            End Get
            Set
                Me.paymenttrxamountField = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an appaymentitems wrapper around appaymentitem children. That is the same
        ''' shape the standalone appaymentitems class produces as a root, because that class uses
        ''' the same element names without a second wrapper. Nothing entries are skipped because
        ''' IsNullable is false.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("appaymentitem", IsNullable:=false)>  _
        Public Property appaymentitems() As appaymentitem()
            Get
                Return Me.appaymentitemsField
            End Get
            Set
                Me.appaymentitemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One payment line applied to a bill, identified by billkey and billno plus lineitemkey, with
    ''' its account, description, amount, dimension ids and currency. amount and trx_amount are two
    ''' independent text values, and no conversion between them happens here.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class appaymentitem
        
        ''' <summary>
        ''' billkey and billno are both kept; the class does not check that they name the same bill.
        ''' </summary>
        Private billkeyField As String
        
        Private billnoField As String
        
        Private lineitemkeyField As String
        
        Private glaccountnoField As String
        
        Private descriptionField As String
        
        Private amountField As String
        
        Private departmentidField As String
        
        Private locationidField As String
        
        ''' <summary>
        ''' The underscore is part of the element name, so the XML element is trx_amount; renaming
        ''' the property would rename the element too.
        ''' </summary>
        Private trx_amountField As String
        
        Private currencyField As String
        
        Public Property billkey() As String
            Get
                Return Me.billkeyField
            End Get
            Set
                Me.billkeyField = value
            End Set
        End Property
        
        Public Property billno() As String
            Get
                Return Me.billnoField
            End Get
            Set
                Me.billnoField = value
            End Set
        End Property
        
        Public Property lineitemkey() As String
            Get
                Return Me.lineitemkeyField
            End Get
            Set
                Me.lineitemkeyField = value
            End Set
        End Property
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property trx_amount() As String
            Get
                Return Me.trx_amountField
            End Get
            Set
                Me.trx_amountField = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Container whose only property is an array marked with XmlElement. Entries therefore appear
    ''' as repeated appaymentitem children directly inside the appaymentitems root, so three items
    ''' give three sibling appaymentitem elements with no further nesting.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class appaymentitems
        
        Private appaymentitemField() As appaymentitem
        
        ''' <summary>
        ''' XmlElement rather than XmlArrayItem is what removes the extra wrapper; switching to
        ''' XmlArrayItem would add one and change the document shape.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("appaymentitem")>  _
        Public Property appaymentitem() As appaymentitem()
            Get
                Return Me.appaymentitemField
            End Get
            Set
                Me.appaymentitemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies a bank account by its id, account number and bank name, all held as text so
    ''' numbers with leading zeros are preserved.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class bankinformation
        
        Private bankaccountidField As String
        
        Private bankaccountnoField As String
        
        Private banknameField As String
        
        Public Property bankaccountid() As String
            Get
                Return Me.bankaccountidField
            End Get
            Set
                Me.bankaccountidField = value
            End Set
        End Property
        
        Public Property bankaccountno() As String
            Get
                Return Me.bankaccountnoField
            End Get
            Set
                Me.bankaccountnoField = value
            End Set
        End Property
        
        Public Property bankname() As String
            Get
                Return Me.banknameField
            End Get
            Set
                Me.banknameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A general-ledger budget header with its items. whencreated is a nested typed element while
    ''' whenmodified is plain text, and megadepartmentid and megalocationid are dimension ids kept
    ''' as text. The items sit in a wrapped array, and each item repeats the budget id and key on
    ''' its own.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class glbudget
        
        Private budgetidField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Free text; whatever marks a budget as the default is passed through without
        ''' interpretation.
        ''' </summary>
        Private budgetdefaultField As String
        
        ''' <summary>
        ''' The property declared with this type shares its name, so inside this class the bare name
        ''' whencreated in an expression means the property.
        ''' </summary>
        Private whencreatedField As whencreated
        
        Private whenmodifiedField As String
        
        Private useridField As String
        
        Private statusField As String
        
        Private megadepartmentidField As String
        
        Private megalocationidField As String
        
        Private glbudgetitemsField() As glbudgetitem
        
        Public Property budgetid() As String
            Get
                Return Me.budgetidField
            End Get
            Set
                Me.budgetidField = value
            End Set
        End Property
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property budgetdefault() As String
            Get
                Return Me.budgetdefaultField
            End Get
            Set
                Me.budgetdefaultField = value
            End Set
        End Property
        
        Public Property whencreated() As whencreated
            Get
                Return Me.whencreatedField
            End Get
            Set
                Me.whencreatedField = value
            End Set
        End Property
        
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = value
            End Set
        End Property
        
        Public Property userid() As String
            Get
                Return Me.useridField
            End Get
            Set
                Me.useridField = value
            End Set
        End Property
        
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property megadepartmentid() As String
            Get
                Return Me.megadepartmentidField
            End Get
            Set
                Me.megadepartmentidField = value
            End Set
        End Property
        
        Public Property megalocationid() As String
            Get
                Return Me.megalocationidField
            End Get
            Set
                Me.megalocationidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a glbudgetitems wrapper with one glbudgetitem child per entry, matching the
        ''' standalone glbudgetitems class used as a root. A zero-length array writes an empty
        ''' wrapper, while Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("glbudgetitem", IsNullable:=false)>  _
        Public Property glbudgetitems() As glbudgetitem()
            Get
                Return Me.glbudgetitemsField
            End Get
            Set
                Me.glbudgetitemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One budget line. It carries the parent budget's id and key, then the account, department and
    ''' location, each given both as an id and as a key. It also holds the reporting period by name
    ''' and key, a per-period value, start and end dates as typed nested elements, and the amount.
    ''' Nothing here checks that an id and the key for the same dimension refer to the same record,
    ''' or that the item's budgetid matches the header it sits in.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class glbudgetitem
        
        Private budgetidField As String
        
        ''' <summary>
        ''' Paired with budgetid above; the same pairing of an id with a key repeats for account,
        ''' department, location and period.
        ''' </summary>
        Private budgetkeyField As String
        
        Private recordnoField As String
        
        Private glaccountnoField As String
        
        Private titleField As String
        
        Private accountkeyField As String
        
        Private normalbalanceField As String
        
        Private departmentidField As String
        
        Private deptkeyField As String
        
        Private locationidField As String
        
        Private locationkeyField As String
        
        ''' <summary>
        ''' basedon and growby are text passed through as received; the class applies no growth
        ''' calculation.
        ''' </summary>
        Private basedonField As String
        
        Private growbyField As String
        
        Private reportingperiodnameField As String
        
        Private periodkeyField As String
        
        ''' <summary>
        ''' Text, not a Boolean or number; compare it as the API sends it.
        ''' </summary>
        Private perperiodField As String
        
        ''' <summary>
        ''' Start and end dates use their own nested types, and nothing enforces that the start
        ''' comes before the end.
        ''' </summary>
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        Private amountField As String
        
        Public Property budgetid() As String
            Get
                Return Me.budgetidField
            End Get
            Set
                Me.budgetidField = value
            End Set
        End Property
        
        Public Property budgetkey() As String
            Get
                Return Me.budgetkeyField
            End Get
            Set
                Me.budgetkeyField = value
            End Set
        End Property
        
        Public Property recordno() As String
            Get
                Return Me.recordnoField
            End Get
            Set
                Me.recordnoField = value
            End Set
        End Property
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property accountkey() As String
            Get
                Return Me.accountkeyField
            End Get
            Set
                Me.accountkeyField = value
            End Set
        End Property
        
        Public Property normalbalance() As String
            Get
                Return Me.normalbalanceField
            End Get
            Set
                Me.normalbalanceField = value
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
        
        Public Property deptkey() As String
            Get
                Return Me.deptkeyField
            End Get
            Set
                Me.deptkeyField = value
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
        
        Public Property locationkey() As String
            Get
                Return Me.locationkeyField
            End Get
            Set
                Me.locationkeyField = value
            End Set
        End Property
        
        Public Property basedon() As String
            Get
                Return Me.basedonField
            End Get
            Set
                Me.basedonField = value
            End Set
        End Property
        
        Public Property growby() As String
            Get
                Return Me.growbyField
            End Get
            Set
                Me.growbyField = value
            End Set
        End Property
        
        Public Property reportingperiodname() As String
            Get
                Return Me.reportingperiodnameField
            End Get
            Set
                Me.reportingperiodnameField = value
            End Set
        End Property
        
        Public Property periodkey() As String
            Get
                Return Me.periodkeyField
            End Get
            Set
                Me.periodkeyField = value
            End Set
        End Property
        
        Public Property perperiod() As String
            Get
                Return Me.perperiodField
            End Get
            Set
                Me.perperiodField = value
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
        
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root-level container for budget items. Because of XmlElement, entries appear as repeated
    ''' glbudgetitem siblings directly inside glbudgetitems.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class glbudgetitems
        
        Private glbudgetitemField() As glbudgetitem
        
        <System.Xml.Serialization.XmlElementAttribute("glbudgetitem")>  _
        Public Property glbudgetitem() As glbudgetitem()
            Get
                Return Me.glbudgetitemField
            End Get
            Set
                Me.glbudgetitemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A territory record with its id, name, parent territory id, manager id, status and an
    ''' optional list of custom fields. References to other records are held as ids, not objects.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class territory
        
        Private territoryidField As String

        Private nameField As String

        Private parentidField As String

        Private manageridField As String

        Private statusField As String

        ''' <summary>
        ''' Backing array for the wrapped customfields element; Nothing means the wrapper is left
        ''' out on output.
        ''' </summary>
        Private customfieldsField() As customfield

        Public Property territoryid() As String
            Get
                Return Me.territoryidField
            End Get
            Set
                Me.territoryidField = value
            End Set
        End Property

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        Public Property parentid() As String
            Get
                Return Me.parentidField
            End Get
            Set
                Me.parentidField = value
            End Set
        End Property

        Public Property managerid() As String
            Get
                Return Me.manageridField
            End Get
            Set
                Me.manageridField = value
            End Set
        End Property

        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapped list: a customfields element containing one customfield child per entry, with
        ''' Nothing entries skipped. The setter names its parameter explicitly, which behaves the
        ''' same as the implicit value parameter used elsewhere.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

    End Class
    
    ''' <summary>
    ''' Receivables aging for one customer and invoice, optionally narrowed by location and
    ''' department, holding one or more aging buckets. Unlike most lists here, the buckets are not
    ''' wrapped: each one appears as its own aging element directly inside araging.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class araging
        
        Private customeridField As String
        
        Private invoicenoField As String
        
        Private locationidField As String
        
        Private departmentidField As String
        
        ''' <summary>
        ''' Backing array for the unwrapped aging elements; the property and the element type share
        ''' the name aging.
        ''' </summary>
        Private agingField() As aging
        
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property
        
        Public Property invoiceno() As String
            Get
                Return Me.invoicenoField
            End Get
            Set
                Me.invoicenoField = value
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
        
        ''' <summary>
        ''' XmlElement makes the array flat, so two buckets serialize as two sibling aging elements
        ''' with no enclosing list element. Adding XmlArrayItem instead would introduce a wrapper
        ''' and stop matching the existing shape.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("aging")>  _
        Public Property aging() As aging()
            Get
                Return Me.agingField
            End Get
            Set
                Me.agingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One aging bucket: the period label, its total, and the invoices that make it up. totalamount
    ''' is stored independently of the details, so the class does not ensure it equals the sum of
    ''' their totaldue values.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class aging
        
        ''' <summary>
        ''' Free text label for the bucket, passed through without interpretation.
        ''' </summary>
        Private agingperiodField As String
        
        Private totalamountField As String
        
        Private agingdetailsField() As agingdetail
        
        Public Property agingperiod() As String
            Get
                Return Me.agingperiodField
            End Get
            Set
                Me.agingperiodField = value
            End Set
        End Property
        
        Public Property totalamount() As String
            Get
                Return Me.totalamountField
            End Get
            Set
                Me.totalamountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped list: an agingdetails element containing agingdetail children, with Nothing
        ''' entries skipped and a Nothing array omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("agingdetail", IsNullable:=false)>  _
        Public Property agingdetails() As agingdetail()
            Get
                Return Me.agingdetailsField
            End Get
            Set
                Me.agingdetailsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One invoice within an aging bucket: its number, the amount still due, an aging date of its
    ''' own nested type, and age as text.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class agingdetail
        
        Private invoicenoField As String
        
        Private totaldueField As String
        
        ''' <summary>
        ''' The property declared with this type shares its name, so in expression context inside
        ''' this class agingdate means the property.
        ''' </summary>
        Private agingdateField As agingdate
        
        ''' <summary>
        ''' Kept as text; convert it before doing arithmetic or ordering on ages.
        ''' </summary>
        Private ageField As String
        
        Public Property invoiceno() As String
            Get
                Return Me.invoicenoField
            End Get
            Set
                Me.invoicenoField = value
            End Set
        End Property
        
        Public Property totaldue() As String
            Get
                Return Me.totaldueField
            End Get
            Set
                Me.totaldueField = value
            End Set
        End Property
        
        Public Property agingdate() As agingdate
            Get
                Return Me.agingdateField
            End Get
            Set
                Me.agingdateField = value
            End Set
        End Property
        
        Public Property age() As String
            Get
                Return Me.ageField
            End Get
            Set
                Me.ageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root-level container for aging details whose entries appear as repeated agingdetail
    ''' siblings, the same shape as the wrapped agingdetails list inside aging.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class agingdetails
        
        Private agingdetailField() As agingdetail
        
        <System.Xml.Serialization.XmlElementAttribute("agingdetail")>  _
        Public Property agingdetail() As agingdetail()
            Get
                Return Me.agingdetailField
            End Get
            Set
                Me.agingdetailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Session details: user, company and timestamp as text, plus an endpoint url, an expiry and a
    ''' session string. Unlike every other class here, those last three start with non-Nothing
    ''' values, an empty string and 0. A fresh instance, or one read from XML lacking those
    ''' elements, therefore yields empty values rather than Nothing.
    ''' </summary>
    <System.Serializable()>  _
    <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>  _
    <System.Diagnostics.DebuggerStepThrough()>  _
    <System.ComponentModel.DesignerCategory("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class sessioninfo
        
        Private useridField As String
        
        Private companyidField As String
        
        ''' <summary>
        ''' Text timestamp, independent of expires; nothing relates the two.
        ''' </summary>
        Private sessiontimestampField As String
        
        ''' <summary>
        ''' Starts as an empty string so callers can test Length or concatenate without a Nothing
        ''' check. Because it is not Nothing, serialization writes an empty url element even when it
        ''' was never set.
        ''' </summary>
        Private _url As String = ""
        
        ''' <summary>
        ''' Starts at 0, and an absent expires element leaves it there, so a missing value cannot be
        ''' told apart from an explicit zero.
        ''' </summary>
        Private _expires As Double = 0
        
        ''' <summary>
        ''' Same empty-string default as _url, with the same effect that an unset session still
        ''' produces an empty session element on output.
        ''' </summary>
        Private _session As String = ""
        
        Public Property userid() As String
            Get
                Return Me.useridField
            End Get
            Set
                Me.useridField = value
            End Set
        End Property
        
        Public Property companyid() As String
            Get
                Return Me.companyidField
            End Get
            Set
                Me.companyidField = value
            End Set
        End Property
        
        Public Property sessiontimestamp() As String
            Get
                Return Me.sessiontimestampField
            End Get
            Set
                Me.sessiontimestampField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlElement attribute names the element explicitly, so the property could be renamed
        ''' without changing the XML; the name given matches the property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("url")>  _
        Public Property url() As String
            Get
                Return Me._url
            End Get
            Set
                Me._url = value
            End Set
        End Property
        
        ''' <summary>
        ''' As a Double, the element is read in XML number format with a period as the decimal
        ''' point, for example 3600 becomes 3600.0 and 1.5E3 becomes 1500. Text that is not a valid
        ''' XML double makes deserialization fail. A value type is always written, so output always
        ''' contains an expires element, 0 when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expires")>  _
        Public Property expires() As Double
            Get
                Return Me._expires
            End Get
            Set
                Me._expires = value
            End Set
        End Property
        
        ''' <summary>
        ''' Explicit element name, matching the property; because the default is an empty string, an
        ''' unset session still serializes as an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("session")>  _
        Public Property session() As String
            Get
                Return Me._session
            End Get
            Set
                Me._session = value
            End Set
        End Property
    End Class
    
End Namespace
