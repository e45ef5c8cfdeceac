' Holds the values of an update_apaccountlabel request. The label being updated is identified by
' the accountlabel attribute. glaccountno, description, offsetglaccountno and status are optional
' child elements written only when set. The two flag attributes, set_nulls and externalkey, each
' start at the false member named in their DefaultValue, so neither appears in the XML until a
' caller changes it.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class update_apaccountlabel

        ''' <summary>
        ''' The child values reuse the same wrapper types as create_apaccountlabel, so one
        ''' glaccountno object can be assigned to either request.
        ''' </summary>
        Private glaccountnoField As glaccountno

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        ''' <summary>
        ''' Here accountlabel is a plain String attribute identifying the record, whereas in
        ''' create_apaccountlabel it is an accountlabel child element, so the two classes are not
        ''' interchangeable.
        ''' </summary>
        Private accountlabelField As String

        Private set_nullsField As update_apaccountlabelSet_nulls

        Private externalkeyField As update_apaccountlabelExternalkey

        ''' <summary>
        ''' Both assignments mirror the DefaultValue attributes below. The serializer compares
        ''' against DefaultValue, so if a field started at any other value, the flag would be
        ''' written on every new request.
        ''' </summary>
        Public Sub New()
            Me.set_nullsField = update_apaccountlabelSet_nulls.[false]
            Me.externalkeyField = update_apaccountlabelExternalkey.[false]
        End Sub

        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set(ByVal value As glaccountno)
                Me.glaccountnoField = value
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

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set(ByVal value As String)
                Me.accountlabelField = value
            End Set
        End Property

        ''' <summary>
        ''' Set it to any member other than false and the serializer writes a set_nulls attribute.
        ''' Only the false member is named in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_apaccountlabelSet_nulls.[false])> _
        Public Property set_nulls() As update_apaccountlabelSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set(ByVal value As update_apaccountlabelSet_nulls)
                Me.set_nullsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_apaccountlabelExternalkey.[false])> _
        Public Property externalkey() As update_apaccountlabelExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As update_apaccountlabelExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
