' Wraps a get_myclients request whose single child element, companytype, is written under a
' namespace-free root of that name.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class get_myclients

    ''' <summary>
    ''' When this is Nothing, the root is serialized with no children at all.
    ''' </summary>
    Private companytypeField As companytype

    '''<remarks/>
    Public Property companytype() As companytype
        Get
            Return Me.companytypeField
        End Get
        Set(value As companytype)
            Me.companytypeField = value
        End Set
    End Property

End Class

End Namespace
