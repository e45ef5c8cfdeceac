' Holds an array of wucctransaction objects so XmlSerializer can map them to and from a
' wucctransactions root element in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wucctransactions

    Private wucctransactionField() As wucctransaction

    ''' <summary>
    ''' Unlike record_wucctransactions, XmlElement here writes each entry as a wucctransaction child
    ''' directly under the root, with no inner wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("wucctransaction")>  _
    Public Property wucctransaction() As wucctransaction()
        Get
            Return Me.wucctransactionField
        End Get
        Set(ByVal value As wucctransaction())
            Me.wucctransactionField = value
        End Set
    End Property
End Class
End Namespace
