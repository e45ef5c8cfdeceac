' Models one bank transaction as an object for XML serialization. It has one typed child each for
' posting date, transaction type, document type, document, payee, amount and description. Callers
' fill the properties and pass the object to XmlSerializer, which writes it as a root element
' named after the class.
Imports System.Xml.Serialization

Namespace API30
''' <summary>
''' The anonymous-type and root attributes with an empty namespace let this class be written as the
''' top-level element itself, with no schema namespace added.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class banktxn
    
    ''' <summary>
    ''' Each field backs one child element and stays Nothing until its property is set. The setters
    ''' store the given object directly, without validation or cross-field checks.
    ''' </summary>
    Private postingdateField As postingdate
    
    Private txntypeField As txntype
    
    Private doctypeField As doctype
    
    Private documentField As document
    
    Private payeeField As payee
    
    Private amountField As amount
    
    Private descriptionField As description
    
    '''<remarks/>
    Public Property postingdate() As postingdate
        Get
            Return Me.postingdateField
        End Get
        Set
            Me.postingdateField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property txntype() As txntype
        Get
            Return Me.txntypeField
        End Get
        Set
            Me.txntypeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property doctype() As doctype
        Get
            Return Me.doctypeField
        End Get
        Set
            Me.doctypeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property document() As document
        Get
            Return Me.documentField
        End Get
        Set
            Me.documentField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property payee() As payee
        Get
            Return Me.payeeField
        End Get
        Set
            Me.payeeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property amount() As amount
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = Value
        End Set
    End Property
End Class
End Namespace
