' Describes the create-project request as an XML-serializable object. XmlSerializer writes one
' create_project root element whose children follow the declaration order of the properties,
' skipping any left as Nothing. No member is an attribute, so the project key travels as the first
' child element. Dates, bill-to and ship-to addresses and contact info are nested objects laid out
' by their own classes. Amounts, rates, quantities and percentages are plain strings written
' exactly as set. Resources and custom fields are arrays, each serialized as a wrapper element
' with one child per item.
Imports System.Xml.Serialization

Namespace API21

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class create_project
    
    ''' <summary>
    ''' Declared first, so it becomes the first child element. Unlike the vendor update and delete
    ''' requests, the key here is never an attribute.
    ''' </summary>
    Private projectidField As String
    
    Private nameField As String
    
    Private descriptionField As String
    
    Private parentidField As String
    
    ''' <summary>
    ''' Stored as free text like the other flags in this class. The serializer writes whatever
    ''' string is set and omits the element when the value is Nothing.
    ''' </summary>
    Private invoicewithparentField As String
    
    Private projectcategoryField As String
    
    Private projecttypeField As String
    
    Private projectstatusField As String
    
    Private customeridField As String
    
    Private manageridField As String
    
    Private custuseridField As String
    
    Private salescontactidField As String
    
    ''' <summary>
    ''' Begin and end dates are their own types rather than strings. Their inner elements come from
    ''' those classes, and a Nothing value drops the date element entirely.
    ''' </summary>
    Private begindateField As begindate
    
    Private enddateField As enddate
    
    Private departmentidField As String
    
    Private locationidField As String
    
    Private classidField As String
    
    Private currencyField As String
    
    Private billingtypeField As String
    
    Private termnameField As String
    
    ''' <summary>
    ''' The bill-to, ship-to and contact objects serialize as nested subtrees in this position,
    ''' between termname and sonumber.
    ''' </summary>
    Private billtoField As billto
    
    Private shiptoField As shipto
    
    Private contactinfoField As contactinfo
    
    Private sonumberField As String
    
    Private ponumberField As String
    
    ''' <summary>
    ''' Monetary and quantity fields are strings, so a value such as "12500.00" is sent unchanged.
    ''' No numeric parsing, rounding or currency check happens in this class.
    ''' </summary>
    Private poamountField As String
    
    Private pqnumberField As String
    
    Private budgetamountField As String
    
    Private budgetedcostField As String
    
    Private budgetqtyField As String
    
    Private userrestrictionsField As String
    
    ''' <summary>
    ''' Accepts any text, for example "150" or "abc". No range or format check stands between the
    ''' setter and the serialized element.
    ''' </summary>
    Private obspercentcompleteField As String
    
    Private budgetidField As String
    
    Private billingrateField As String
    
    Private billingpricingField As String
    
    Private expenserateField As String
    
    Private expensepricingField As String
    
    Private poaprateField As String
    
    Private poappricingField As String
    
    ''' <summary>
    ''' This is a separate element from projectstatus. Setting one leaves the other untouched, and
    ''' each is omitted on its own when it is Nothing.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' The resource array is walked when serialization runs. Entries added or changed after
    ''' assignment are reflected in the output.
    ''' </summary>
    Private projectresourcesField() As projectresource
    
    Private customfieldsField() As customfield
    
    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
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
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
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
    
    Public Property invoicewithparent() As String
        Get
            Return Me.invoicewithparentField
        End Get
        Set
            Me.invoicewithparentField = value
        End Set
    End Property
    
    Public Property projectcategory() As String
        Get
            Return Me.projectcategoryField
        End Get
        Set
            Me.projectcategoryField = value
        End Set
    End Property
    
    Public Property projecttype() As String
        Get
            Return Me.projecttypeField
        End Get
        Set
            Me.projecttypeField = value
        End Set
    End Property
    
    Public Property projectstatus() As String
        Get
            Return Me.projectstatusField
        End Get
        Set
            Me.projectstatusField = value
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
    
    Public Property managerid() As String
        Get
            Return Me.manageridField
        End Get
        Set
            Me.manageridField = value
        End Set
    End Property
    
    Public Property custuserid() As String
        Get
            Return Me.custuseridField
        End Get
        Set
            Me.custuseridField = value
        End Set
    End Property
    
    Public Property salescontactid() As String
        Get
            Return Me.salescontactidField
        End Get
        Set
            Me.salescontactidField = value
        End Set
    End Property
    
    Public Property begindate() As begindate
        Get
            Return Me.begindateField
        End Get
        Set
            Me.begindateField = value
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
    
    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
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
    
    Public Property billingtype() As String
        Get
            Return Me.billingtypeField
        End Get
        Set
            Me.billingtypeField = value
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
    
    Public Property billto() As billto
        Get
            Return Me.billtoField
        End Get
        Set
            Me.billtoField = value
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
    
    Public Property contactinfo() As contactinfo
        Get
            Return Me.contactinfoField
        End Get
        Set
            Me.contactinfoField = value
        End Set
    End Property
    
    Public Property sonumber() As String
        Get
            Return Me.sonumberField
        End Get
        Set
            Me.sonumberField = value
        End Set
    End Property
    
    Public Property ponumber() As String
        Get
            Return Me.ponumberField
        End Get
        Set
            Me.ponumberField = value
        End Set
    End Property
    
    Public Property poamount() As String
        Get
            Return Me.poamountField
        End Get
        Set
            Me.poamountField = value
        End Set
    End Property
    
    Public Property pqnumber() As String
        Get
            Return Me.pqnumberField
        End Get
        Set
            Me.pqnumberField = value
        End Set
    End Property
    
    Public Property budgetamount() As String
        Get
            Return Me.budgetamountField
        End Get
        Set
            Me.budgetamountField = value
        End Set
    End Property
    
    Public Property budgetedcost() As String
        Get
            Return Me.budgetedcostField
        End Get
        Set
            Me.budgetedcostField = value
        End Set
    End Property
    
    Public Property budgetqty() As String
        Get
            Return Me.budgetqtyField
        End Get
        Set
            Me.budgetqtyField = value
        End Set
    End Property
    
    Public Property userrestrictions() As String
        Get
            Return Me.userrestrictionsField
        End Get
        Set
            Me.userrestrictionsField = value
        End Set
    End Property
    
    Public Property obspercentcomplete() As String
        Get
            Return Me.obspercentcompleteField
        End Get
        Set
            Me.obspercentcompleteField = value
        End Set
    End Property
    
    Public Property budgetid() As String
        Get
            Return Me.budgetidField
        End Get
        Set
            Me.budgetidField = value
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
    
    Public Property billingpricing() As String
        Get
            Return Me.billingpricingField
        End Get
        Set
            Me.billingpricingField = value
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
    
    Public Property expensepricing() As String
        Get
            Return Me.expensepricingField
        End Get
        Set
            Me.expensepricingField = value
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
    
    Public Property poappricing() As String
        Get
            Return Me.poappricingField
        End Get
        Set
            Me.poappricingField = value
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
    ''' Naming the item type explicitly here matches the array's own element type. The result is a
    ''' projectresources wrapper with one projectresource child per entry. A Nothing array writes no
    ''' wrapper, an empty one writes an empty wrapper, and Nothing entries are skipped.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("projectresource", GetType(projectresource), IsNullable:=false)>  _
    Public Property projectresources() As projectresource()
        Get
            Return Me.projectresourcesField
        End Get
        Set
            Me.projectresourcesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written last, after projectresources, as a customfields wrapper holding one customfield
    ''' element per non-Nothing entry.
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

End Namespace
