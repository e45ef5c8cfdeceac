' Groups payables adjustments under one batch element for XmlSerializer, with header values
' alongside an array of apadjustment objects. The accessors only store and return their fields, so
' the header totalamount is not computed from the adjustments and can differ from their sum.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class apadjustmentbatch
    
    Private keyField As String
    
    Private batchtitleField As String
    
    Private datecreatedField As datecreated
    
    ''' <summary>
    ''' open and status are plain strings, and no flag values are checked here.
    ''' </summary>
    Private openField As String
    
    Private statusField As String
    
    Private totalamountField As String
    
    ''' <summary>
    ''' If this is Nothing, no apadjustment elements are written, and the batch carries only its
    ''' header.
    ''' </summary>
    Private apadjustmentField() As apadjustment
    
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
    ''' XmlElement flattens the array, so each entry becomes its own apadjustment element directly
    ''' inside the batch with no wrapper; three adjustments give three sibling elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("apadjustment")>  _
    Public Property apadjustment() As apadjustment()
        Get
            Return Me.apadjustmentField
        End Get
        Set
            Me.apadjustmentField = value
        End Set
    End Property
End Class
End Namespace
