' Carries one revenue recognition schedule: its template, posting method, completion flag, links
' to an invoice and a sales document, status and change details. XmlSerializer maps each property
' to a child element of revrecschedule with the same name, in declaration order. Every field is a
' String except the two dates, which are nested objects of their own classes. No value is parsed
' or cross-checked, so a schedule may carry both invoice and sales-document fields or neither.
' Fields left as Nothing are not written, and missing elements leave their fields as Nothing when
' reading.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class revrecschedule
    
    Private recordnoField As String
    
    ''' <summary>
    ''' The template is kept both as a key and as an id. The two are independent strings, and
    ''' nothing keeps them consistent.
    ''' </summary>
    Private revrectemplatekeyField As String
    
    Private revrectemplateidField As String
    
    Private templatepostingmethodField As String
    
    ''' <summary>
    ''' A flag held as text, not Boolean. Compare it with the exact value the reply sends rather
    ''' than converting it.
    ''' </summary>
    Private completedField As String
    
    Private invoicenoField As String
    
    ''' <summary>
    ''' Nested date object, so the invoice date is written as an element with its own inner
    ''' structure. It is Nothing when absent.
    ''' </summary>
    Private invoicedateField As invoicedate
    
    Private invoicekeyField As String
    
    Private sodocumentidField As String
    
    ''' <summary>
    ''' Same pattern as invoicedate, using its own date class for the sales-document date.
    ''' </summary>
    Private sodocumentdateField As sodocumentdate
    
    Private descriptionField As String
    
    Private invoiceitemkeyField As String
    
    Private sodocumententrykeyField As String
    
    ''' <summary>
    ''' Status text with no allowed set enforced here. Any value read from XML is kept as is.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' Change category is kept as both a key and a name, alongside a free-text memo. All three are
    ''' optional strings.
    ''' </summary>
    Private changecategorykeyField As String
    
    Private changecategoryField As String
    
    Private changememoField As String
    
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    Public Property revrectemplatekey() As String
        Get
            Return Me.revrectemplatekeyField
        End Get
        Set
            Me.revrectemplatekeyField = value
        End Set
    End Property
    
    Public Property revrectemplateid() As String
        Get
            Return Me.revrectemplateidField
        End Get
        Set
            Me.revrectemplateidField = value
        End Set
    End Property
    
    Public Property templatepostingmethod() As String
        Get
            Return Me.templatepostingmethodField
        End Get
        Set
            Me.templatepostingmethodField = value
        End Set
    End Property
    
    Public Property completed() As String
        Get
            Return Me.completedField
        End Get
        Set
            Me.completedField = value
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
    
    Public Property invoicedate() As invoicedate
        Get
            Return Me.invoicedateField
        End Get
        Set
            Me.invoicedateField = value
        End Set
    End Property
    
    Public Property invoicekey() As String
        Get
            Return Me.invoicekeyField
        End Get
        Set
            Me.invoicekeyField = value
        End Set
    End Property
    
    Public Property sodocumentid() As String
        Get
            Return Me.sodocumentidField
        End Get
        Set
            Me.sodocumentidField = value
        End Set
    End Property
    
    Public Property sodocumentdate() As sodocumentdate
        Get
            Return Me.sodocumentdateField
        End Get
        Set
            Me.sodocumentdateField = value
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
    
    Public Property invoiceitemkey() As String
        Get
            Return Me.invoiceitemkeyField
        End Get
        Set
            Me.invoiceitemkeyField = value
        End Set
    End Property
    
    Public Property sodocumententrykey() As String
        Get
            Return Me.sodocumententrykeyField
        End Get
        Set
            Me.sodocumententrykeyField = value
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
    
    Public Property changecategorykey() As String
        Get
            Return Me.changecategorykeyField
        End Get
        Set
            Me.changecategorykeyField = value
        End Set
    End Property
    
    Public Property changecategory() As String
        Get
            Return Me.changecategoryField
        End Get
        Set
            Me.changecategoryField = value
        End Set
    End Property
    
    Public Property changememo() As String
        Get
            Return Me.changememoField
        End Get
        Set
            Me.changememoField = value
        End Set
    End Property
End Class
End Namespace
