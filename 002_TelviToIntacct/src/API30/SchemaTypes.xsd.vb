' Defines two XML-serializable classes, returnto and shipto, with the same shape: each wraps
' exactly one child element that XmlSerializer writes as "contact" or "contactname". The element
' name follows the runtime type stored in Item.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30
    
    ''' <summary>
    ''' Root element with no namespace and an anonymous type, so it appears directly as a top-level
    ''' returnto element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class returnto
        
        ''' <summary>
        ''' Holds either a contact or a contactname instance; only these two types map to an element
        ''' name.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(contactname))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Any Object is accepted here, but XmlSerializer throws when serializing a type
                ' outside contact or contactname.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class shipto
        
        ''' <summary>
        ''' Same single-choice slot as in returnto.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(contactname))>  _
        Public Property Item() As Object
            Get
                ' After deserialization this holds whichever of the two elements was present, or
                ' Nothing if neither was.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
