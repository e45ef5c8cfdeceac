' Builds a delete_checkingaccount request carried entirely in attributes: the bank account id and
' an externalkey flag. No child elements are ever written.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class delete_checkingaccount
    
    Private bankaccountidField As String
    
    ''' <summary>
    ''' Starts at the false member so that a new instance matches the DefaultValue declared on the
    ''' property.
    ''' </summary>
    Private externalkeyField As delete_checkingaccountExternalkey = delete_checkingaccountExternalkey.false
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With DefaultValue, XmlSerializer skips the externalkey attribute whenever it equals false.
    ''' Only a non-default choice then appears in the output, and the field initializer keeps new
    ''' objects on that default.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),
     DefaultValueAttribute(delete_checkingaccountExternalkey.false)>  _
    Public Property externalkey() As delete_checkingaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
