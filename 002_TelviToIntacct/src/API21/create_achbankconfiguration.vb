' Builds a create_achbankconfiguration request from a bank id, destination and origin ids and
' names, a reference code, a status and an eofmarker. Each value is written as a text child
' element. update_achbankconfiguration puts achbankid in an attribute, but this type writes it as
' the first child element. The two types therefore produce different XML even though their fields
' match, so code that copies one into the other must not assume the same shape.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class create_achbankconfiguration
    
    ''' <summary>
    ''' Written as a child element, not as an attribute as in the update and delete types. Adding
    ''' XmlAttribute here would move the value onto the create_achbankconfiguration tag itself.
    ''' </summary>
    Private achbankidField As String
    
    ''' <summary>
    ''' The destination and the origin each have an id and a name in separate strings. Nothing links
    ''' an id to its name, so keeping each pair consistent is left to the caller.
    ''' </summary>
    Private destinationidField As String
    
    Private destinationnameField As String
    
    Private originidField As String
    
    Private originnameField As String
    
    Private referencecodeField As String
    
    ''' <summary>
    ''' status and eofmarker are free text. Any string, even an empty one, is written as given,
    ''' while Nothing drops the element.
    ''' </summary>
    Private statusField As String
    
    Private eofmarkerField As String
    
    Public Property achbankid() As String
        Get
            Return Me.achbankidField
        End Get
        Set
            Me.achbankidField = value
        End Set
    End Property
    
    Public Property destinationid() As String
        Get
            Return Me.destinationidField
        End Get
        Set
            Me.destinationidField = value
        End Set
    End Property
    
    Public Property destinationname() As String
        Get
            Return Me.destinationnameField
        End Get
        Set
            Me.destinationnameField = value
        End Set
    End Property
    
    Public Property originid() As String
        Get
            Return Me.originidField
        End Get
        Set
            Me.originidField = value
        End Set
    End Property
    
    Public Property originname() As String
        Get
            Return Me.originnameField
        End Get
        Set
            Me.originnameField = value
        End Set
    End Property
    
    Public Property referencecode() As String
        Get
            Return Me.referencecodeField
        End Get
        Set
            Me.referencecodeField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property eofmarker() As String
        Get
            Return Me.eofmarkerField
        End Get
        Set
            Me.eofmarkerField = value
        End Set
    End Property
End Class

End Namespace
