' Holds an update request for an existing achbankconfiguration. The achbankid attribute picks the
' record, and the destination, origin, reference code, status and eofmarker children carry the new
' values. The serializer leaves out any property that is Nothing, so only the values that were set
' appear in the XML. The fields match create_achbankconfiguration, but achbankid is placed
' differently, so conversion code must not assume the two produce identical XML.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class update_achbankconfiguration
    
    ''' <summary>
    ''' The destination and origin ids and names are independent strings. Nothing here checks that
    ''' an id and its name belong together.
    ''' </summary>
    Private destinationidField As String
    
    Private destinationnameField As String
    
    Private originidField As String
    
    Private originnameField As String
    
    Private referencecodeField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' eofmarker is passed through as text, just like in the create request.
    ''' </summary>
    Private eofmarkerField As String
    
    Private achbankidField As String
    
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
    
    ''' <summary>
    ''' Declared last but written as an attribute, so its position among the properties does not
    ''' affect the order of the child elements. If it is Nothing, the attribute that identifies the
    ''' record is dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property achbankid() As String
        Get
            Return Me.achbankidField
        End Get
        Set
            Me.achbankidField = value
        End Set
    End Property
End Class

End Namespace
