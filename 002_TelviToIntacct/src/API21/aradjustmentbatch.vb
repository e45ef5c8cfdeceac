' Groups receivables adjustments under one batch element for XmlSerializer, with header values and
' an array of aradjustment objects. Because the accessors only store values, totalamount is not
' derived from the contained adjustments and may not match their sum.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class aradjustmentbatch
    
    Private keyField As String
    
    Private batchtitleField As String
    
    Private datecreatedField As datecreated
    
    ''' <summary>
    ''' open and status are unchecked strings.
    ''' </summary>
    Private openField As String
    
    Private statusField As String
    
    Private totalamountField As String
    
    ''' <summary>
    ''' A Nothing array means the batch is written with its header only.
    ''' </summary>
    Private aradjustmentField() As aradjustment
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property batchtitle() As String
        Get
            Return Me.batchtitleField
        End Get
        Set
            Me.batchtitleField = value
        End Set
    End Property
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
        End Set
    End Property
    
    Public Property open() As String
        Get
            Return Me.openField
        End Get
        Set
            Me.openField = value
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
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlElement writes each array entry as a separate aradjustment element directly under the
    ''' batch, with no wrapper, so two adjustments give two siblings.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("aradjustment")>  _
    Public Property aradjustment() As aradjustment()
        Get
            Return Me.aradjustmentField
        End Get
        Set
            Me.aradjustmentField = value
        End Set
    End Property
End Class
End Namespace
