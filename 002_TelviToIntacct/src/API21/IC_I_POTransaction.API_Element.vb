' Defines the potransaction and potransactiondef root elements for XmlSerializer. potransaction
' follows the sotransaction layout, with vendorid where that class has customerid, returnto and
' payto address objects, currency and exchange-rate fields, and repeating potransitem and subtotal
' children. potransactiondef uses explicit private backing fields instead of auto-properties but
' serializes the same way, since XmlSerializer reads the public properties.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Xml
Imports Belbenix.Logging
Imports System.Xml.Schema
Imports WelviNo

Namespace API21

    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class potransaction
        Public Property key As String
        Public Property transactiontype As String
        Public Property transactionid As String
        Public Property datecreated As datecreated
        Public Property dateposted As dateposted
        Public Property createdfrom As String
        Public Property vendorid As String
        Public Property referenceno As String
        Public Property vendordocno As String
        Public Property termname As String
        Public Property datedue As datedue
        Public Property message As String
        Public Property shippingmethod As String
        ''' <summary>
        ''' returnto and payto are nested element classes, and each is omitted when left Nothing.
        ''' </summary>
        Public Property returnto As returnto
        Public Property payto As payto
        Public Property supdocid As String
        Public Property transactionstate As String
        Public Property whenmodified As String
        ''' <summary>
        ''' basecurr, currency, exchratedate, exchratetype, exchratetypeid and exchrate are
        ''' independent properties. Nothing in this class keeps them consistent with each other.
        ''' </summary>
        Public Property basecurr As String
        Public Property currency As String
        Public Property exchratedate As exchratedate
        Public Property exchratetype As String
        Public Property exchratetypeid As String
        ''' <summary>
        ''' exchrate is text, so a rate such as "1.0825" keeps every digit as sent.
        ''' </summary>
        Public Property exchrate As String

        ''' <summary>
        ''' This is a potransitems wrapper element with one potransitem child per entry. IsNullable
        ''' False means Nothing entries are dropped rather than written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("potransitem", IsNullable:=False)>
        Public Property potransitems As potransitem()
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals As subtotal()
    End Class
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Partial Public Class potransactiondef

        ''' <summary>
        ''' Backing store for transdefid, which the property reads and writes directly with no
        ''' validation.
        ''' </summary>
        Private transdefidField As String

        ''' <summary>
        ''' Backing store for transclass, exposed unchanged through the transclass property.
        ''' </summary>
        Private transclassField As String

        '''<remarks/>
        Public Property transdefid() As String
            Get
                Return Me.transdefidField
            End Get
            Set
                Me.transdefidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property transclass() As String
            Get
                Return Me.transclassField
            End Get
            Set
                Me.transclassField = value
            End Set
        End Property
    End Class

End Namespace
