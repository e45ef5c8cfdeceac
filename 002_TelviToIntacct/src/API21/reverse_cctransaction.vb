' Forms a reverse_cctransaction request. The transaction is identified by the key attribute, and
' the reversal date and a memo are child elements.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class reverse_cctransaction
    
    ''' <summary>
    ''' Nests as a datereversed element with year, month and day children. If it is Nothing, the
    ''' element is dropped.
    ''' </summary>
    Private datereversedField As datereversed
    
    Private memoField As String
    
    Private keyField As String
    
    Public Property datereversed() As datereversed
        Get
            Return Me.datereversedField
        End Get
        Set
            Me.datereversedField = value
        End Set
    End Property
    
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' key is written as an attribute on the reverse_cctransaction tag rather than as a child
    ''' element. If it is Nothing, the attribute is omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
End Class

End Namespace
