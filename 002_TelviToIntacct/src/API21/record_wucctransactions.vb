' Carries an array of wucctransaction objects for XmlSerializer, written under a
' record_wucctransactions root in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class record_wucctransactions

    Private wucctransactionsField() As wucctransaction

    ''' <summary>
    ''' The array is nested in a wucctransactions wrapper element with one wucctransaction child per
    ''' entry. IsNullable:=false skips Nothing entries rather than writing nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wucctransaction", IsNullable:=false)>  _
    Public Property wucctransactions() As wucctransaction()
        Get
            Return Me.wucctransactionsField
        End Get
        Set(ByVal value As wucctransaction())
            Me.wucctransactionsField = value
        End Set
    End Property
End Class
End Namespace
