' Holds one line item as an object that XmlSerializer writes to, or reads from, a lineitem
' element. Each public property wraps a private field and maps to a child element of the same
' name. One property can take either of two element types, and another holds a repeated list of
' custom fields. The accessors contain no logic, so the caller decides which children to fill
' before serializing, and a property left as Nothing produces no element.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

  ''' <summary>
  ''' The root attribute lets lineitem be serialized as a top-level element with no namespace.
  ''' AnonymousType marks the type as coming from an element with an inline type rather than a named
  ''' schema type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
  System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>
  Public Class lineitem
    Inherits Object

    ''' <summary>
    ''' Typed as Object because this element may be either accountlabel or glaccountno, and only
    ''' instances of those two classes can be written here.
    ''' </summary>
    Private itemField As Object
    ''' <summary>
    ''' Each remaining field backs one optional child element and is returned exactly as stored,
    ''' with no validation.
    ''' </summary>
    Private amountField As amount
    Private allocationidField As allocationid
    Private memoField As memo
    Private locationidField As locationid
    Private departmentidField As departmentid
    Private item1099Field As item1099
    Private keyField As key
    Private totalpaidField As totalpaid
    Private totaldueField As totaldue
    ''' <summary>
    ''' Array of custom fields, written inside a customfields wrapper element with one customfield
    ''' child per entry.
    ''' </summary>
    Private customfieldsField() As customfield
    Private revrectemplateField As revrectemplate
    Private defrevaccountField As defrevaccount
    Private revrecstartdateField As revrecstartdate
    Private revrecenddateField As revrecenddate
    Private projectidField As projectid
    Private customeridField As customerid
    Private vendoridField As vendorid
    Private employeeidField As employeeid
    Private itemidField As itemid
    Private classidField As classid
    Private billableField As billable

    '''<remarks/>
    <XmlElement("accountlabel", GetType(accountlabel)),
    XmlElement("glaccountno", GetType(glaccountno))>
    Public Property Item() As Object
      Get
        Return itemField
      End Get
      Set(ByVal value As Object)
        ' The serializer picks the element name from the runtime type of this value, so an
        ' accountlabel instance is written as accountlabel and a glaccountno instance as
        ' glaccountno. Any other type makes XmlSerializer fail with an InvalidOperationException.
        itemField = value
      End Set
    End Property

    '''<remarks/>
    Public Property amount() As amount
      Get
        Return amountField
      End Get
      Set(ByVal value As amount)
        amountField = value
      End Set
    End Property

    '''<remarks/>
    Public Property allocationid() As allocationid
      Get
        Return allocationidField
      End Get
      Set(ByVal value As allocationid)
        allocationidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property memo() As memo
      Get
        Return memoField
      End Get
      Set(ByVal value As memo)
        memoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property locationid() As locationid
      Get
        Return locationidField
      End Get
      Set(ByVal value As locationid)
        locationidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property departmentid() As departmentid
      Get
        Return departmentidField
      End Get
      Set(ByVal value As departmentid)
        departmentidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property item1099() As item1099
      Get
        Return item1099Field
      End Get
      Set(ByVal value As item1099)
        item1099Field = value
      End Set
    End Property

    '''<remarks/>
    Public Property key() As key
      Get
        Return keyField
      End Get
      Set(ByVal value As key)
        keyField = value
      End Set
    End Property

    '''<remarks/>
    Public Property totalpaid() As totalpaid
      Get
        Return totalpaidField
      End Get
      Set(ByVal value As totalpaid)
        totalpaidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property totaldue() As totaldue
      Get
        Return totaldueField
      End Get
      Set(ByVal value As totaldue)
        totaldueField = value
      End Set
    End Property

    '''<remarks/>
    <XmlArrayItem("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
      Get
        Return customfieldsField
      End Get
      Set(ByVal value As customfield())
        ' Nothing leaves out the customfields element entirely, while an empty array still writes
        ' an empty wrapper element. Because IsNullable is False, Nothing entries inside the array
        ' are skipped rather than written as nil elements.
        customfieldsField = value
      End Set
    End Property

    '''<remarks/>
    Public Property revrectemplate() As revrectemplate
      Get
        Return revrectemplateField
      End Get
      Set(ByVal value As revrectemplate)
        revrectemplateField = value
      End Set
    End Property

    '''<remarks/>
    Public Property defrevaccount() As defrevaccount
      Get
        Return defrevaccountField
      End Get
      Set(ByVal value As defrevaccount)
        defrevaccountField = value
      End Set
    End Property

    '''<remarks/>
    Public Property revrecstartdate() As revrecstartdate
      Get
        Return revrecstartdateField
      End Get
      Set(ByVal value As revrecstartdate)
        revrecstartdateField = value
      End Set
    End Property

    '''<remarks/>
    Public Property revrecenddate() As revrecenddate
      Get
        Return revrecenddateField
      End Get
      Set(ByVal value As revrecenddate)
        revrecenddateField = value
      End Set
    End Property

    '''<remarks/>
    Public Property projectid() As projectid
      Get
        Return projectidField
      End Get
      Set(ByVal value As projectid)
        projectidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property customerid() As customerid
      Get
        Return customeridField
      End Get
      Set(ByVal value As customerid)
        customeridField = value
      End Set
    End Property

    '''<remarks/>
    Public Property vendorid() As vendorid
      Get
        Return vendoridField
      End Get
      Set(ByVal value As vendorid)
        vendoridField = value
      End Set
    End Property

    '''<remarks/>
    Public Property employeeid() As employeeid
      Get
        Return employeeidField
      End Get
      Set(ByVal value As employeeid)
        employeeidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property itemid() As itemid
      Get
        Return itemidField
      End Get
      Set(ByVal value As itemid)
        itemidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property classid() As classid
      Get
        Return classidField
      End Get
      Set(ByVal value As classid)
        classidField = value
      End Set
    End Property

    '''<remarks/>
    Public Property billable() As billable
      Get
        Return billableField
      End Get
      Set(ByVal value As billable)
        ' Like every other setter here, this one accepts Nothing, which drops billable from the
        ' serialized output.
        billableField = value
      End Set
    End Property
  End Class

End Namespace
