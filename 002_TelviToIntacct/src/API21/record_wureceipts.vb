' Carries an array of wureceipt objects for XmlSerializer, written under a record_wureceipts root
' in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class record_wureceipts

    Private wureceiptsField() As wureceipt

    ''' <summary>
    ''' The array is nested in a wureceipts wrapper holding one wureceipt per entry. Nothing entries
    ''' are skipped because IsNullable is false.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wureceipt", IsNullable:=false)>  _
    Public Property wureceipts() As wureceipt()
        Get
            Return Me.wureceiptsField
        End Get
        Set(ByVal value As wureceipt())
            Me.wureceiptsField = value
        End Set
    End Property
End Class
End Namespace
