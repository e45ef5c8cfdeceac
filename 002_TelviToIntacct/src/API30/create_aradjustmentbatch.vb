' Groups create_aradjustment requests under one batchtitle and datecreated, so XmlSerializer
' writes them together in a single create_aradjustmentbatch element.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_aradjustmentbatch

        Private batchtitleField As batchtitle

        Private datecreatedField As datecreated

        ''' <summary>
        ''' The setter stores the array reference it is given, so changing an entry after assigning
        ''' the array changes what is later serialized.
        ''' </summary>
        Private create_aradjustmentField() As create_aradjustment

        Public Property batchtitle() As batchtitle
            Get
                Return Me.batchtitleField
            End Get
            Set(ByVal value As batchtitle)
                Me.batchtitleField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array writes each entry as a sibling create_aradjustment element
        ''' directly inside the batch, with no wrapper. For example, three entries give three
        ''' consecutive elements after datecreated, and Nothing gives none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("create_aradjustment")> _
        Public Property create_aradjustment() As create_aradjustment()
            Get
                Return Me.create_aradjustmentField
            End Get
            Set(ByVal value As create_aradjustment())
                Me.create_aradjustmentField = value
            End Set
        End Property
    End Class
End Namespace
