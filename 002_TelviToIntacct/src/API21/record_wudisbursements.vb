' Carries an array of wudisbursement objects for XmlSerializer, written under a
' record_wudisbursements root in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class record_wudisbursements

    Private wudisbursementsField() As wudisbursement

    ''' <summary>
    ''' The array is nested in a wudisbursements wrapper element with one wudisbursement child per
    ''' entry. IsNullable:=false skips Nothing entries rather than writing nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wudisbursement", IsNullable:=false)>  _
    Public Property wudisbursements() As wudisbursement()
        Get
            Return Me.wudisbursementsField
        End Get
        Set(ByVal value As wudisbursement())
            Me.wudisbursementsField = value
        End Set
    End Property
End Class
End Namespace
