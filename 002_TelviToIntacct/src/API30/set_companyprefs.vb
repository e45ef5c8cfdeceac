' Forms a set_companyprefs request: an application attribute on the root, and a companyprefs
' wrapper holding one companypref element per array entry.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class set_companyprefs

    ''' <summary>
    ''' The setter keeps the caller's array itself, so later edits to its entries change the
    ''' serialized request; Nothing omits the wrapper.
    ''' </summary>
    Private companyprefsField() As companypref

    ''' <summary>
    ''' Written as an attribute; when left as Nothing, it is absent.
    ''' </summary>
    Private applicationField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("companypref", IsNullable:=false)>
    Public Property companyprefs() As companypref()
        Get
            Return Me.companyprefsField
        End Get
        Set(value As companypref())
            Me.companyprefsField = value
        End Set
    End Property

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
