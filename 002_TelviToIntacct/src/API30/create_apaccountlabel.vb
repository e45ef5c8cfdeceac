' Holds the values of a create_apaccountlabel request for XmlSerializer to write as XML. Each
' child value sits in its own wrapper type and becomes a child element, and a property left as
' Nothing produces no element at all. The ignoreduplicates flag is the one value written as an
' attribute on the root element. The constructor and its DefaultValue work together so that
' attribute appears only once a caller changes it.
Imports System.Xml.Serialization

Namespace API30
    ''' <summary>
    ''' The empty root namespace and the anonymous type let an instance be serialized on its own as
    ''' a root element named create_apaccountlabel, with no xmlns declaration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_apaccountlabel

        ''' <summary>
        ''' XmlSerializer writes the child elements in the order their properties are declared, so
        ''' reordering the properties below changes the element order in the output.
        ''' </summary>
        Private glaccountnoField As glaccountno

        Private accountlabelField As accountlabel

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        Private externalidField As externalid

        Private ignoreduplicatesField As create_apaccountlabelIgnoreduplicates

        Public Sub New()
            ' Starting from the same false member named in DefaultValue means a new instance
            ' writes no ignoreduplicates attribute. The serializer emits the attribute only when
            ' the value differs from that default.
            Me.ignoreduplicatesField = create_apaccountlabelIgnoreduplicates.[false]
        End Sub

        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set(ByVal value As glaccountno)
                Me.glaccountnoField = value
            End Set
        End Property

        Public Property accountlabel() As accountlabel
            Get
                Return Me.accountlabelField
            End Get
            Set(ByVal value As accountlabel)
                Me.accountlabelField = value
            End Set
        End Property

        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As description)
                Me.descriptionField = value
            End Set
        End Property

        Public Property offsetglaccountno() As offsetglaccountno
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set(ByVal value As offsetglaccountno)
                Me.offsetglaccountnoField = value
            End Set
        End Property

        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set(ByVal value As status)
                Me.statusField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(create_apaccountlabelIgnoreduplicates.[false])> _
        Public Property ignoreduplicates() As create_apaccountlabelIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set(ByVal value As create_apaccountlabelIgnoreduplicates)
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
End Namespace
