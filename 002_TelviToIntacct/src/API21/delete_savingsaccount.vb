' Builds a delete_savingsaccount request from two attributes, bankaccountid and externalkey, and
' writes no child elements.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class delete_savingsaccount
    
    Private bankaccountidField As String
    
    ''' <summary>
    ''' Initialized to false so that a freshly created request agrees with the DefaultValue on the
    ''' property.
    ''' </summary>
    Private externalkeyField As delete_savingsaccountExternalkey = delete_savingsaccountExternalkey.false
    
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
    ''' When externalkey still equals false, DefaultValue makes the serializer leave the attribute
    ''' out. A different enum value is written explicitly.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),
     DefaultValueAttribute(delete_savingsaccountExternalkey.false)>  _
    Public Property externalkey() As delete_savingsaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
