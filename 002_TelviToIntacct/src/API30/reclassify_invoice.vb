' Holds the values of a reclassify_invoice request for XmlSerializer: five optional child elements
' plus a key attribute naming the invoice to change. Unlike the create and update invoice
' requests, its items are a single reclassifyitems object rather than an array of line entries.
' Whatever structure those items have comes from that type.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class reclassify_invoice

        ''' <summary>
        ''' Children are written in declaration order, invoiceno through reclassifyitems, and each
        ''' is skipped when Nothing.
        ''' </summary>
        Private invoicenoField As invoiceno

        Private referencenoField As referenceno

        Private descriptionField As description

        Private termnameField As termname

        ''' <summary>
        ''' datedue and termname are independent optional elements; setting one does not set or
        ''' clear the other.
        ''' </summary>
        Private datedueField As datedue

        ''' <summary>
        ''' One object, not an array: the serializer writes it as a single reclassifyitems element
        ''' using that type's own members.
        ''' </summary>
        Private reclassifyitemsField As reclassifyitems

        ''' <summary>
        ''' The only attribute on this request. There is no externalkey flag or constructor, so key
        ''' is the only value written on the element itself.
        ''' </summary>
        Private keyField As String

        Public Property invoiceno() As invoiceno
            Get
                Return Me.invoicenoField
            End Get
            Set(ByVal value As invoiceno)
                Me.invoicenoField = value
            End Set
        End Property

        Public Property referenceno() As referenceno
            Get
                Return Me.referencenoField
            End Get
            Set(ByVal value As referenceno)
                Me.referencenoField = value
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

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set(ByVal value As datedue)
                Me.datedueField = value
            End Set
        End Property

        Public Property reclassifyitems() As reclassifyitems
            Get
                Return Me.reclassifyitemsField
            End Get
            Set(ByVal value As reclassifyitems)
                Me.reclassifyitemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property
    End Class
End Namespace
