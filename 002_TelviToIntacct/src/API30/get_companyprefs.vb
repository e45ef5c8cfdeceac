' Models a get_companyprefs request as an empty root element whose only data is the application
' attribute, taken from the string property.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class get_companyprefs

    ''' <summary>
    ''' Nothing omits the application attribute; the value is not checked against any list.
    ''' </summary>
    Private applicationField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property application() As String
        Get
            Return Me.applicationField
        End Get
        Set(value As String)
            Me.applicationField = value
        End Set
    End Property
End Class

End Namespace
